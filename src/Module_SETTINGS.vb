' Holds application settings and skin colors as public fields, with no methods or logic. The
' classes for backup, print and skin-selection settings carry the Serializable attribute, so a
' formatter can write each object out and read it back as a whole. cls_skins_FORMS has no such
' attribute and holds the actual Color values for forms, message boxes, buttons, calendars, grids
' and charts. No field has an initializer, so a new instance holds Nothing for strings, False for
' booleans, 0 for integers and Color.Empty for colors until a caller assigns them.
#Region " CONFIG_BACKUP  "
''' <summary>
''' Every public field is part of the serialized form, so renaming or retyping one changes how
''' stored data maps back onto the class.
''' </summary>
<Serializable()> _
Public Class cls_settings_backup_bak
    Public Directory_Destination As String
    Public AutoBackupOnExit As Boolean
    ''' <summary>
    ''' Enum field with no initializer, so a new instance holds the enum's zero value.
    ''' </summary>
    Public OutputFormat As Enum_DB_Backup_Format
End Class
#End Region


#Region " CONFIG_PRINT_IZVJESTAJI  "
''' <summary>
''' Also serialized as a whole; the integer fields below start at 0 and the strings at Nothing when
''' nothing has been assigned.
''' </summary>
<Serializable()> _
Public Class cls_settings_print_izvjestaji
    Public Config_SHOW_VRIJEME_ISPISA As Boolean
    Public Config_SHOW_GRAF_A4        As Boolean
    'AUTOPRINT
    Public Config_AUTOPRINT_SLEEP_LISTA_RACUNA       As Integer
    Public Config_AUTOPRINT_SLEEP_DNEVNO_MATERIJALNO As Integer
    'REPORT POS
    Public Config_FIN_DJELATNICI_PLACANJA_INDEX      As Integer
    Public Config_FIN_KASE_PLACANJA_INDEX            As Integer
    'PO OTVARANJU FILE SA IZVJ
    Public Config_OPEN_FILE_AFTER_PRINT_PDF As Boolean
    Public Config_OPEN_FILE_AFTER_PRINT_XLS As Boolean
    'TEXT FOOTER
    Public Config_TEXT_ZAGLAVLJE_1 As String
    Public Config_TEXT_ZAGLAVLJE_2 As String
End Class
#End Region

#Region " CONFIG_SKINS  "
''' <summary>
''' Only two integer indexes are stored for skins; the colors they lead to are kept in
''' cls_skins_FORMS, which is not marked Serializable.
''' </summary>
<Serializable()> _
Public Class cls_settings_skins
    Public var_CONFIG_SkinIndex As Integer
    Public var_CONFIG_ButtonIndex As Integer
End Class

''' <summary>
''' One Color field per visual element; no field is initialized, so any field left unassigned stays
''' Color.Empty when it is applied to a control.
''' </summary>
Public Class cls_skins_FORMS
    Public Form_BackColor As Color

    Public Form_ForeColor_Headline As Color
    Public Form_ForeColor_SortBy As Color
    Public Form_ForeColor_ListCount As Color
    Public Form_ForeColor_Description As Color
    Public Form_ForeColor_Main As Color
    Public Form_ForeColor_Static As Color
    Public Form_ForeColor_Static2 As Color
    Public Form_ForeColor_Error As Color
    Public Form_ForeColor_OK As Color
    Public Foptions_ForeColor As Color

    Public RText_BackColor As Color
    Public RText_ForeColor As Color
    Public RText_ForeColor_Selected As Color

    Public TextBoxGotFocus_BackColor As Color
    Public TextBoxGotFocus_ForeColor As Color
    Public TextBoxLostFocus_BackColor As Color
    Public TextBoxLostFocus_ForeColor As Color

    Public Form_ProgressBar_BackColor As Color
    Public Form_ProgressBar_ForeColor As Color
    Public Form_ProgressBar_Fill_ForeColor As Color
    Public Form_ProgressBar_Fill_BackColor As Color
    ''' <summary>
    ''' Fields that end in 2, or in _1 and _2, come in pairs, so each such element gets two colors
    ''' rather than one.
    ''' </summary>
    Public Form_ProgressBar_Fill_BackColor2 As Color

    Public MsgBox_BackColor As Color

    Public MsgBox_Info_ForeColor As Color
    Public MsgBox_Error_ForeColor As Color

    Public MsgBox_Timer_BackColor As Color
    Public MsgBox_Timer_Error_ForeColor_1 As Color
    Public MsgBox_Timer_Error_ForeColor_2 As Color
    Public MsgBox_Timer_Info_ForeColor_1 As Color
    Public MsgBox_Timer_Info_ForeColor_2 As Color

    Public Print_POS_BackColor As Color
    Public Print_POS_ForeColor As Color

    ''' <summary>
    ''' Button colors come in three sets (normal, pressed, lost focus), each made of two back colors
    ''' and one fore color.
    ''' </summary>
    Public Btn_BackColor_1 As Color
    Public Btn_BackColor_2 As Color
    Public Btn_ForeColor As Color

    Public Btn_BackColorPressed_1 As Color
    Public Btn_BackColorPressed_2 As Color
    Public Btn_ForeColorPressed As Color

    Public Btn_BackColorLostFocus_1 As Color
    Public Btn_BackColorLostFocus_2 As Color
    Public Btn_ForeColorLostFocus As Color

    Public Btn_VK_TextBox_BackColor As Color
    Public Btn_VK_TextBox_ForeColor As Color
    Public Btn_VK_Label_ForeColor As Color

    Public Form_VK_BackColor As Color
    Public Btn_VK_BackColor_1 As Color
    Public Btn_VK_BackColor_2 As Color
    Public Btn_VK_ForeColor As Color

    Public Btn_VK_BackColorPressed_1 As Color
    Public Btn_VK_BackColorPressed_2 As Color
    Public Btn_VK_ForeColorPressed As Color

    Public Calendar_Main_BackColor As Color
    Public Calendar_Main_BackColor2 As Color
    Public Calendar_Header_BackColor As Color
    Public Calendar_Header_BackColor2 As Color
    Public Calendar_Header_ForeColor As Color
    Public Calendar_Header_Button_BackColor As Color
    Public Calendar_Header_Button_ForeColor As Color
    Public Calendar_DaysWeeks_Header_ForeColor As Color
    Public Calendar_Days_Main_ForeColor As Color
    Public Calendar_Days_Inactive_ForeColor As Color
    Public Calendar_Days_Selected_BackColor As Color
    Public Calendar_Days_Selected_ForeColor As Color
    Public Calendar_Disabled_BackColor As Color
    Public Calendar_Disabled_ForeColor As Color

    Public Frm_Sel_GridView_BackColor As Color

    Public Frm_Sel_GridView_RowBorderColor As Color
    Public Frm_Sel_GridView_ColHeader_BackColor As Color
    Public Frm_Sel_GridView_ColHeader_BackColor2 As Color
    Public Frm_Sel_GridView_ColHeader_ForeColor As Color
    Public Frm_Sel_GridView_Row_ForeColor As Color
    Public Frm_Sel_GridView_Row_BackColor As Color

    Public Frm_Sel_GridView_Row_Error_ForeColor As Color
    Public Frm_Sel_GridView_Row_Error_BackColor As Color

    Public Frm_Sel_GridView_Row_OK_ForeColor As Color
    Public Frm_Sel_GridView_Row_OK_BackColor As Color

    Public Frm_Sel_GridView_SelRow_ForeColor As Color
    Public Frm_Sel_GridView_SelRow_BackColor As Color
    Public Frm_Sel_GridView_SelRow_BackColor2 As Color

    Public Frm_Sel_GridView_SelRowOK_ForeColor As Color
    Public Frm_Sel_GridView_SelRowOK_BackColor As Color
    Public Frm_Sel_GridView_SelRowOK_BackColor2 As Color

    Public Frm_Sel_GridView_SelRowError_ForeColor As Color
    Public Frm_Sel_GridView_SelRowError_BackColor As Color
    Public Frm_Sel_GridView_SelRowError_BackColor2 As Color

    Public Frm_Sel_GridView_ScroolBar_ForeColor As Color


    ''' <summary>
    ''' Repeats the row, header and selected-row roles of the grid fields above for Band1, so a
    ''' change to one set does not carry over to the other.
    ''' </summary>
    Public Frm_Sel_GridView_Band1_RowBorderColor As Color
    Public Frm_Sel_GridView_Band1_ColHeader_BackColor As Color
    Public Frm_Sel_GridView_Band1_ColHeader_BackColor2 As Color
    Public Frm_Sel_GridView_Band1_ColHeader_ForeColor As Color
    Public Frm_Sel_GridView_Band1_Row_ForeColor As Color
    Public Frm_Sel_GridView_Band1_Row_BackColor As Color

    Public Frm_Sel_GridView_Band1_SelRow_ForeColor As Color
    Public Frm_Sel_GridView_Band1_SelRow_BackColor As Color
    Public Frm_Sel_GridView_Band1_SelRow_BackColor2 As Color


    ''' <summary>
    ''' Chart colors, including a begin and end pair, are kept apart from the form and grid colors
    ''' above.
    ''' </summary>
    Public Chart_BackColor As Color
    Public Chart_CharText_ForeColor As Color
    Public Chart_AsixLabels_ForeColor As Color
    Public Chart_Color_Begin As Color
    Public Chart_Color_End As Color

    Public Chart_GridLines_Color As Color
    Public Chart_Legend_BackColor As Color
    Public Chart_Legend_LabelColor As Color
    Public Chart_Legend_BorderColor As Color
End Class
#End Region
