' Declares a user control whose visible parts (a timer, two panels, a picture box and many labels)
' are set up by the designer-generated InitializeComponent, which the constructor calls. It keeps
' a public link to a parent form of type frm_MAIN and to a current cls_main_RACUN object; both are
' assigned from outside. It also holds private fields for a barcode, an item name, several prices,
' a quantity, a discount, a VAT percentage and amounts, and a colour flag. Methods that would fill
' these fields and update the labels belong to the other partial part of the class. Disposal
' releases the component container and then the base control.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UserControl_DJELATNIK_PC
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call (disposing True) and only if
        ' it was created; during finalization, managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in every case, so the child controls are released even when
        ' components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods in this class handle the timer's and the controls' events through
    ''' Handles clauses. Assigning a new instance to one of these fields moves those handlers to
    ''' that instance.
    ''' </summary>
    Friend WithEvents TimerTime As System.Windows.Forms.Timer
    Friend WithEvents panel_back_1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents panel_back_2 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lbl_ObjektName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_ObjektType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_fiskalizacija_settings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nap_posl_prostor_settings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_certifikat_settings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nap_uredaj_settings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_Time As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_date As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_plavo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nefiskal_racuni_info As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_licence_expire As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_napomena_static As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_napomena As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_djelatnik As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_djel_static As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_pred_racun_broj_stat As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_pred_racun_broj As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_iznos_bez_popusta_static As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_Price_BezPopusta As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_discount_stat As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_discount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_pred_racun_iznos_stat As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_pred_racun_iznos As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_PDV_total As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_pov_nak_static As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_pov_nak As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_pdv_static As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_TotalPrice As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_popust As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_F_option_3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_F_option_1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PictureBox_BLUEPOS As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lbl_F_option_2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nefiskal_napojnice_info As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nefiskal_eracuni_info As Infragistics.Win.Misc.UltraLabel

    'forme i local variable:
    Public var_parentForm As frm_MAIN

    ''' <summary>
    ''' This field stays Nothing until a caller sets it, so code that reads it must run only after
    ''' that assignment.
    ''' </summary>
    Public v_Current_RACUN As cls_main_RACUN
    ''' <summary>
    ''' The flag starts at 0, and nothing shown in this part of the class changes it.
    ''' </summary>
    Private PopustDisplay_ColorFlag As Integer = 0

    Private var_barcode As String
    Private var_pdv_postotak As Double
    Private var_cijena_artikla_MPC_1 As Double
    Private var_cijena_artikla_MPC_2 As Double
    Private var_cijena_artikla_MPC_3 As Double
    Private var_cijena_artikla_VPC As Double

    Private var_cijena_artikla As Double
    Private var_popust As Double
    Private var_kolicina As Double
    Private var_iznos_bez_popusta As Double
    Private var_iznos As Double
    Private var_povratna_naknada As Double
    Private var_povratna_naknada_tot As Double
    Private var_pdv_iznos As Double
    Private var_artikal_naziv As String
    Private var_cijena_artikla_bez_popusta As Double
    Private var_cijena_artikla_sa_popustom As Double

    ''' <summary>
    ''' InitializeComponent has to run first, because every designer field above is Nothing until it
    ''' creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
