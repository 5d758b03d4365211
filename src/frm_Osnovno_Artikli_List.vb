' Declares the designer-managed labels, filter button, details group box and panel for this list
' form, along with two fields that other parts of the class can fill. Disposal releases the
' designer's component container before the base form cleans up its own controls and window
' handle.
Imports System
Imports System.Net.Http.Headers
Imports System.Net.Http
Imports Newtonsoft.Json

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport


Imports System.ComponentModel
Imports System.Collections.Generic

Imports TechnoRiver.BarcodeDeveloper.Constants
Imports TechnoRiver.BarcodeDeveloper.Encoding.EncodingKit
Imports TechnoRiver.BarcodeDeveloper.Encoding.EncodingKit.Encoder

Imports Gma.QrCodeNet.Encoding
Imports Gma.QrCodeNet.Encoding.Rendering
Imports Gma.QrCodeNet.Encoding.Windows.Render

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Osnovno_ARTIKLI_List
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents allows handlers elsewhere in the class to attach to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents lbl_kategorija As System.Windows.Forms.Label
    Friend WithEvents lbl_stat28 As System.Windows.Forms.Label
    Friend WithEvents lbl_filter As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Filter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox_DetaljiArtikla As System.Windows.Forms.GroupBox
    Friend WithEvents panel_uppertext As System.Windows.Forms.Panel
    Friend WithEvents lbl_stat29 As System.Windows.Forms.Label
    Friend WithEvents lbl_min_kol As System.Windows.Forms.Label

    ''' <summary>
    ''' Public, so code outside the form can assign the list object; it stays Nothing until then.
    ''' </summary>
    Public Var_CurrentList_Obj As cls_osn_ARTIKAL_List


    ''' <summary>
    ''' Dim makes this private to the class, and nothing here creates the table.
    ''' </summary>
    Dim FILTER_OPTIONS_dtable As DataTable

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, not from a finalizer, and
        ' only if the designer created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every path so the base form always releases its controls and handle.
        MyBase.Dispose(disposing)
    End Sub

End Class
