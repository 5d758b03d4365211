' Designer-side part of a report form: it releases the designer's component container on dispose
' and declares two buttons, a group box, a public report object and two enum fields holding the
' list-view and chart-display modes.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports System.Drawing.Printing
Imports System.Resources
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Core.Primitives


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Skladiste_Report_KARTICA_ARTIKLA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose, and only if it was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's dispose runs in every case, whatever the container held.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraButton_Detalji_Dokumenta As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gbox_saldo As System.Windows.Forms.GroupBox
    Friend WithEvents UltraButton_UrediDokument As Infragistics.Win.Misc.UltraButton


    ''' <summary>
    ''' Public field, so code outside this form may assign or replace the report object.
    ''' </summary>
    Public CurrentObj As cls_sklad_REPORT_Kartica_Artikla


    ''' <summary>
    ''' Until assigned, both mode fields hold their enum's zero value.
    ''' </summary>
    Dim enum_FrmListView As mod_CONSTANTS.Enum_FormListView
    Dim enum_ChartDisplay As mod_CONSTANTS.Enum_ChartView


End Class
