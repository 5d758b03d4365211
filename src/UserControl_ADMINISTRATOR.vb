' Designer-generated part of an administrator user control that declares its Infragistics
' drop-down buttons and labels, together with public fields other code uses to give it a parent
' form and database settings and to pass inputs and outputs through a background worker.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports BluePOSM.Translation_class
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses react to these controls, and Friend exposes
    ''' them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents udd_sklad_alati As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_sklad_stanje_osnovno As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_izvj_prometa_i_napojnica As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_izvj_napojnica As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_manag_napojnice As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_manag_fisk_napojnice As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents lbl_nefiskal_napojnice_info As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents udd_ser_auto_zadaci As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_artikli As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_manag_e_racuni As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents lbl_nefiskal_eracuni_info As Infragistics.Win.Misc.UltraLabel

    ''' <summary>
    ''' Nothing in this file assigns these public fields, so they hold Nothing or zero until other
    ''' code sets them.
    ''' </summary>
    Public var_parentForm As frm_MAIN
    Public var_OriginalDBSettings As cls_settings_dbase
    Public Current_BWindex As Integer
    Public Current_BW_Error_String As String

    'contains parameter sent to the background worker
    Public Param_Input_1 As Object
    Public Param_Input_2 As Object
    Public Param_Input_3 As Object
    Public Param_Input_4 As Object
    Public Param_Input_5 As Object
    Public Param_Input_6 As Object
    'contains output from the background worker
    Public Param_Output As Object
    Public Param_Output_2 As Object

    ''' <summary>
    ''' Dim at class level makes these fields Private, so only this class can reach them.
    ''' </summary>
    Dim CurParentHeigth As Integer
    Dim CalcButtonHeigth As Integer
    Dim InterniAktObj As cls_fis_INTERNI_AKT
End Class
