' Designer half of a Windows Forms dialog class that declares five similar groups of Infragistics
' SELECT and CLEAR buttons, each with a text box and two labels, plus a public query object and
' private lists and DataTables. Dispose releases the designer's component container before the
' base form. The fields are only declared here, not created, so any code that uses them must set
' them first.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Pregledi_RACUN_List_Special_Query
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no container-held components, so it is
        ' checked first. The disposing flag is True only for an explicit Dispose call, not for
        ' finalization, and only then are these managed components released.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own handle and child controls are always
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in this partial class bind to these controls' events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents UltraButton_Artikli_CLEAR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Artikli_SELECT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_artikal As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat1_artikal As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_ID As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Popust_CLEAR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Popust_SELECT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_popust As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat1_popust As System.Windows.Forms.Label
    Friend WithEvents lbl_popust_ID As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Grupa_Artikala_CLEAR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Grupa_Artikala_SELECT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_grupa_artikala As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat1_grupa_artikala As System.Windows.Forms.Label
    Friend WithEvents lbl_grupa_artikala_ID As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Napojnica_CLEAR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Napojnica_SELECT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_napojnica As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat1_napojnica As System.Windows.Forms.Label
    Friend WithEvents lbl_napojnica_ID As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Fiskalizacija_CLEAR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Fiskalizacija_SELECT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_fiskalizacija As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat1_fiskalizacija As System.Windows.Forms.Label
    Friend WithEvents lbl_fiskalizacija_ID As System.Windows.Forms.Label

    ''' <summary>
    ''' It has no initializer, so it stays Nothing until something assigns it.
    ''' </summary>
    Public SelQueryObject As cls_preg_Racuni_POSEBNA_Query

    ''' <summary>
    ''' None of these lists or tables is created here, so each is Nothing until filled.
    ''' </summary>
    Private Artikli_LIST As cls_osn_ARTIKAL_List
    Private Grupe_Artikala_LIST As cls_osn_GRUPA_ARTIKALA_List
    Private Djelatnici_LIST As cls_osn_DJELATNIK_List
    Private NACIN_PLACANJAdtable As System.Data.DataTable
    Private Tvrtke_LIST As cls_osn_TVRTKA_List
    Private Narucitelji_LIST As cls_osn_OSOBA_List
    Private KASEdtable As System.Data.DataTable
    Private PopustOpcije_DTable As DataTable
    Private NapojnicaOpcije_DTable As DataTable
    Private TipFiskalizacije_DTable As DataTable

End Class
