' Designer half of a report form: it declares a label, a report-object field and two view-mode
' fields, and Dispose releases the designer component container before the base form cleans up.
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is skipped when it was never created, and during finalizer calls, where
        ' disposing is False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblstat_18 As System.Windows.Forms.Label

    ''' <summary>
    ''' At class level, Dim makes this field Private.
    ''' </summary>
    Dim Current_ResObj As cls_izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA
    '
    Private enum_FrmListView As mod_CONSTANTS.Enum_FormListView
    Private enum_ChartDisplay As mod_CONSTANTS.Enum_ChartView
    '
End Class
