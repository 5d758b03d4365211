' Declares the controls and working fields of a Windows Forms user control: Infragistics panels,
' buttons, labels and two grids, plus per-line amounts such as prices, discount, quantity,
' tax-named fields and totals. The constructor builds the control tree through
' InitializeComponent. Dispose releases the components container before handing off to the base
' UserControl.
#Region "Imports"
Imports System.Runtime
Imports System.Management
Imports System.ServiceProcess
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports System
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Drawing.Text
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.Printing
Imports Infragistics.Documents.Excel
Imports Infragistics.Documents.Report.Text
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.Misc
Imports Microsoft.Reporting
Imports Microsoft.Win32
Imports System.Collections.Generic
Imports BarcodeControl
Imports System.Threading.Thread
Imports System.Security.Permissions
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in other parts of this partial class attach through Handles
    ''' clauses, and Friend exposes the controls to the rest of the assembly.
    ''' </summary>
    Friend WithEvents panel_main_1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents panel_main_2 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents Panel_Main As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents btn_menu_AKCIJE_STAVKE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraPanel_Grid As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraPanel_Buttons_Vetrical As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents btn_main_CUSTOM_1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_main_CUSTOM_2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panel_MAIN_TOUCH_ARTIKLI As System.Windows.Forms.Panel
    Friend WithEvents panel_SUB_ARTIKLI As System.Windows.Forms.Panel
    Friend WithEvents panel_SUB_TOUCH_GRUPE As System.Windows.Forms.Panel
    Friend WithEvents UltraGrid_Main_1 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btn_main_KALKULATOR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_nefiskal_napojnice_info As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nefiskal_eracuni_info As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_VPC_total As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_vpc_static As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btn_main_CUSTOM_4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_main_CUSTOM_3 As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' Both fields are public and start as Nothing, so any member reading them needs a caller to
    ''' assign them first.
    ''' </summary>
    Public var_parentForm As frm_MAIN
    Public v_Current_RACUN As cls_main_RACUN


#Region "Definicije"
    ''' <summary>
    ''' Field initializers run before the constructor body, so these fonts (46, 38 and 30 points)
    ''' already exist when InitializeComponent runs.
    ''' </summary>
    Dim TotalFont_REGULAR As New Font("Tahoma", 46, FontStyle.Regular)
    Dim TotalFont_REGULAR_2 As New Font("Tahoma", 38, FontStyle.Regular)
    Dim TotalFont_REGULAR_3 As New Font("Tahoma", 30, FontStyle.Regular)
    Dim TotalFont_POPUST As New Font("Tahoma", 30, FontStyle.Regular)

    ''' <summary>
    ''' This is a fraction rather than a pixel count.
    ''' </summary>
    Dim Touch_Spliter_RelPosition As Double = 0.4

    'cijena artikla
    Dim WithEvents UltraGrid_Main As UltraWinGrid.UltraGrid
    ''' <summary>
    ''' These numeric fields start at 0.0 and the string fields start at Nothing until other members
    ''' fill them.
    ''' </summary>
    Private var_cijena_artikla_MPC_1 As Double
    Private var_cijena_artikla_MPC_2 As Double
    Private var_cijena_artikla_MPC_3 As Double
    Private var_cijena_artikla_VPC As Double

    'pdv
    Dim var_pdv_postotak As Double
    Dim var_pdv_name As String
    Dim var_pdv_type As Integer
    Dim var_pdv_text_porezne_obveze As String

    'naziv
    Private var_artikal_naziv As String

    'podaci sa STAVKE
    Private var_cijena_artikla As Double

    Private var_popust As Double
    Private var_kolicina As Double

    Private var_iznos_bez_popusta As Double
    Private var_povratna_naknada As Double
    Private var_povratna_naknada_tot As Double

    Private var_iznos As Double
    Private var_pdv_iznos As Double


    ''' <summary>
    ''' This listener is public and starts as Nothing.
    ''' </summary>
    Public PS2_barcode_lisener As cls_rest_BARCODE_PS2

    ''' <summary>
    ''' Both limits are integers, with the maximum of 12 kept above the minimum of 8.
    ''' </summary>
    Private MaxFontSize As Integer = 12
    Private MinFontSize As Integer = 8
#End Region

    ''' <summary>
    ''' InitializeComponent must run here before the control is shown or its child controls are
    ''' touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only on an explicit Dispose call, when disposing is
        ' True, and AndAlso skips the call when the container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, including finalization, so the UserControl's own
        ' handle and resources are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
