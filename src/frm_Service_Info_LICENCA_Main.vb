' Declares the controls of a Windows form that presents licence details: text boxes and labels for
' program type, licence type and status, two calendar combos for the licence start and end dates,
' a cancel button and a picture box. Alongside the control fields, the class keeps the form's
' dialog mode and the licence settings object it works on.
Imports Infragistics.Win.Misc
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Service_Info_LICENCA_Main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_program_type_int As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_main_4 As System.Windows.Forms.Label
    Friend WithEvents txt_program_type As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat_main_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_main_9 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picbox_bluePOS As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_program_status As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_main_10 As System.Windows.Forms.Label
    Friend WithEvents UltraCalendarLookMain As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents UltraCalendarInfoMain_START As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalendarInfoMain_END As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalCombo_Datum_Lic_START As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lbl_stat_10_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_10_1 As System.Windows.Forms.Label
    Friend WithEvents txt_licenca_type As System.Windows.Forms.TextBox
    Friend WithEvents lbl_licenca_type_int As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_main_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_licenca_type As System.Windows.Forms.Label
    Friend WithEvents UltraCalCombo_Datum_Lic_END As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lbl_licenca_start As System.Windows.Forms.Label
    Friend WithEvents lbl_licenca_end As System.Windows.Forms.Label

    ''' <summary>
    ''' Holds the dialog mode of the form, as a value of the shared dialog mode enumeration.
    ''' </summary>
    Private enum_FormMode As mod_CONSTANTS.Enum_DialogMode
    ''' <summary>
    ''' The licence settings object whose values the form works with; Dim at class level makes it
    ''' private.
    ''' </summary>
    Dim CurObj As cls_settings_licence

End Class
