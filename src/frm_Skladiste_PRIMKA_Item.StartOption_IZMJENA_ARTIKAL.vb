' Edits one goods-receipt line from the main grid in a dialog and writes the result back into the
' grid. The selected row's cells are copied into an article object and a line object, which are
' handed to the item dialog together with the VAT group table; that table is loaded at most once
' and then kept in a form-level field for later edits. If the dialog closes with OK, every cell is
' overwritten from the dialog's CurrentObject. The document totals and grid header are then
' refreshed, the edited line is reselected, the form is flagged as changed, and the edit is
' written to the activity log.
Option Explicit On

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Skladiste_PRIMKA_Item
    Inherits System.Windows.Forms.Form

#Region " Objekti skladišta "

    ' Objekat skladišnog dokumenta

#End Region

#Region " Varijable u formi "

    ' Da li je stanje podataka na formi promjenjeno

    ' Datatable grupe PDV-a za sve stavke na dokumentu, u slučaju da se promjeni grupa za sve stavke odjednom

#End Region

#Region " Kod forme "

#End Region

#Region " Lista pritisnutih dugmadi "

#Region " Tab - Podaci "

#Region " Grid stavke "

#End Region

#End Region

#Region " Tab - Stavke dokumenta "

#Region " Grid stavke "

#Region " Options - Izmjena stavki "

    Public Sub StartOption_IZMJENA_ARTIKAL()
        Try
            ' With no active row there is nothing to edit, so the method returns without opening
            ' the dialog.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            ' The row reference is kept in a local so the write-back after the dialog targets this
            ' same row, even if the grid's active row changes meanwhile.
            Dim ActiveRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow

            ' Osnovni podaci artikla
            Dim ArtikalObj As New cls_osn_ARTIKAL_Item

            ' Each cell goes through the DB_To_APP converter that matches the target property's
            ' type (INTEGER, TEXT or DOUBLE), so raw cell values are never assigned straight to
            ' the objects.
            ArtikalObj.id = mod_convert_data_DB_To_APP_Get_INTEGER(ActiveRow.Cells("ps_ar_id_fk").Value)
            ArtikalObj.naziv = mod_convert_data_DB_To_APP_Get_TEXT(ActiveRow.Cells("ar_naziv").Value)
            ArtikalObj.jmj = mod_convert_data_DB_To_APP_Get_TEXT(ActiveRow.Cells("ar_jmj").Value)
            ArtikalObj.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(ActiveRow.Cells("ar_grupa_fk").Value)
            ArtikalObj.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(ActiveRow.Cells("ga_name").Value)

            ' Prvo skrupimo objekat stavke
            Dim StavkaObj As New cls_sklad_PRIMKA_Stavka(ArtikalObj)

            ' The line's own key and its parent receipt key are carried into the dialog and copied
            ' back later; the key is then used to find the row again for reselection.
            StavkaObj.ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActiveRow.Cells("ps_id_pk").Value)
            StavkaObj.Primka_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActiveRow.Cells("ps_pr_id_fk").Value)

            ' Purchase side of the line: quantity, base wholesale price, discount, wholesale price
            ' after discount, dependent cost, and the purchase VAT group with its name and
            ' percent.
            StavkaObj.Nab_Kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_ar_kolicina").Value)
            StavkaObj.Nab_Osnovna_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_ar_cijena_vpc_osn").Value)
            StavkaObj.Nab_Rabat = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_ar_rabat").Value)
            StavkaObj.Nab_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_ar_cijena_vpc").Value)
            StavkaObj.Nab_Zavisni_Trosak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_ar_zavisni_trosak_vpc").Value)
            StavkaObj.Nab_PDV_Grupa_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActiveRow.Cells("ps_ar_pdv_id_fk").Value)
            StavkaObj.Nab_PDV_Grupa_Name = mod_convert_data_DB_To_APP_Get_TEXT(ActiveRow.Cells("gpdv_name").Value)
            StavkaObj.Nab_PDV_Grupa_Postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("gpdv_postotak").Value)
            StavkaObj.Nab_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_ar_cijena_mpc").Value)

            StavkaObj.Ukupno_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_tot_osnovica").Value)
            StavkaObj.Ukupno_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_tot_pdv").Value)
            StavkaObj.Ukupno_UKUPNO = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_tot_ukupno").Value)

            ' Kalkulacije
            StavkaObj.Kalk_Pov_Naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_pov_naknada").Value)
            ' Margin values per unit, in percent and in total, are read as stored in the grid and
            ' are not recomputed here.
            StavkaObj.Kalk_Marza_PO_JMJ = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_calc_marza_JMJ").Value)
            StavkaObj.Kalk_Marza_Percent = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_calc_marza_percent").Value)
            StavkaObj.Kalk_Marza_Ukupno = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_calc_marza_ukupno").Value)
            StavkaObj.Kalk_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_calc_vpc").Value)


            ' The calculation VAT group is a separate set of ID, name and percent columns from the
            ' purchase VAT group, each with its own prefix.
            StavkaObj.Kalk_PDV_Grupa_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActiveRow.Cells("ps_calc_pdv_id_fk").Value)
            StavkaObj.Kalk_PDV_Grupa_Name = mod_convert_data_DB_To_APP_Get_TEXT(ActiveRow.Cells("gpdv_calc_name").Value)
            StavkaObj.Kalk_PDV_Grupa_Postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("gpdv_calc_postotak").Value)
            StavkaObj.Kalk_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_calc_mpc").Value)

            ' Stare kalkulacije - zbog razlike u cijenama
            StavkaObj.Old_Pov_Naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_pov_naknada").Value)
            ' The Old_ values come from their own ps_old_ and gpdv_old_ columns, so they stay
            ' apart from the current calculation values in the dialog.
            StavkaObj.Old_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_old_vpc").Value)

            StavkaObj.Old_PDV_Grupa_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActiveRow.Cells("ps_old_pdv_id_fk").Value)
            StavkaObj.Old_PDV_Grupa_Name = mod_convert_data_DB_To_APP_Get_TEXT(ActiveRow.Cells("gpdv_old_name").Value)
            StavkaObj.Old_PDV_Grupa_Postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("gpdv_old_postotak").Value)
            StavkaObj.Old_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_old_mpc").Value)

            ' Podaci za zaduženje
            StavkaObj.Zaduzenje_POV_NAK = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_tot_pov_naknada").Value)
            ' Debit values are loaded as well so the dialog receives the complete stored state of
            ' the line.
            StavkaObj.Zaduzenje_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_zaduzenje_vpc").Value)
            StavkaObj.Zaduzenje_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_zaduzenje_pdv").Value)
            StavkaObj.Zaduzenje_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActiveRow.Cells("ps_zaduzenje_mpc").Value)

            ' The VAT group table is fetched from the database only on the first edit; later edits
            ' reuse the cached DataTable.
            If GRUPE_PDV_dtable Is Nothing Then
                GRUPE_PDV_dtable = var_DatabaseObject.DBase_Get_PDV_GRUPA()
            End If

            ' A new dialog instance is created for each edit and is disposed at the end of the Try
            ' block.
            Dim frm As New frm_Skladiste_PRIMKA_Stavka

            ' The dialog receives the same VAT group table instance this form holds, not a new
            ' query result.
            frm.GRUPE_PDV_dtable = GRUPE_PDV_dtable
            ' VIEW_EDIT mode opens the dialog on the existing line built above rather than on an
            ' empty one.
            frm.SetData(StavkaObj, Enum_DialogMode.VIEW_EDIT)
            ' ShowDialog is modal, so nothing below runs until the user closes the dialog.
            frm.ShowDialog()

            ' Any result other than OK, such as Cancel, leaves the grid row exactly as it was.
            If frm.DialogResult = System.Windows.Forms.DialogResult.OK Then
                ' Values are read back from frm.CurrentObject rather than from StavkaObj, so
                ' whatever object the dialog exposes is what lands in the row, including a
                ' possibly changed article.
                ActiveRow.Cells("ps_ar_id_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(frm.CurrentObject.ArtikalObj.id)
                ActiveRow.Cells("ar_naziv").Value = mod_convert_data_APP_To_DB_Get_TEXT(frm.CurrentObject.ArtikalObj.naziv)
                ActiveRow.Cells("ar_jmj").Value = mod_convert_data_APP_To_DB_Get_TEXT(frm.CurrentObject.ArtikalObj.jmj)
                ActiveRow.Cells("ar_grupa_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(frm.CurrentObject.ArtikalObj.grupa_id)
                ActiveRow.Cells("ga_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(frm.CurrentObject.ArtikalObj.grupa_naziv)

                ' Stavka dokumenta
                ActiveRow.Cells("ps_id_pk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(frm.CurrentObject.ID)
                ' Integer and text values go through the APP_To_DB converters, while the double
                ' amounts are assigned to the cells as they are.
                ActiveRow.Cells("ps_pr_id_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(frm.CurrentObject.Primka_ID)
                ActiveRow.Cells("ps_ar_kolicina").Value = frm.CurrentObject.Nab_Kolicina
                ActiveRow.Cells("ps_ar_cijena_vpc_osn").Value = frm.CurrentObject.Nab_Osnovna_VPC
                ActiveRow.Cells("ps_ar_rabat").Value = frm.CurrentObject.Nab_Rabat
                ActiveRow.Cells("ps_ar_cijena_vpc").Value = frm.CurrentObject.Nab_VPC
                ActiveRow.Cells("ps_ar_zavisni_trosak_vpc").Value = frm.CurrentObject.Nab_Zavisni_Trosak

                ActiveRow.Cells("ps_ar_pdv_id_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(frm.CurrentObject.Nab_PDV_Grupa_ID)
                ActiveRow.Cells("gpdv_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(frm.CurrentObject.Nab_PDV_Grupa_Name)
                ' The VAT percent is written with the group ID and name so the three cells
                ' describe the same group.
                ActiveRow.Cells("gpdv_postotak").Value = frm.CurrentObject.Nab_PDV_Grupa_Postotak
                ActiveRow.Cells("ps_ar_cijena_mpc").Value = frm.CurrentObject.Nab_MPC

                ' Ukupni podaci
                ActiveRow.Cells("ps_tot_osnovica").Value = frm.CurrentObject.Ukupno_OSNOVICA
                ActiveRow.Cells("ps_tot_pdv").Value = frm.CurrentObject.Ukupno_PDV
                ActiveRow.Cells("ps_tot_ukupno").Value = frm.CurrentObject.Ukupno_UKUPNO

                ' Kalkulacije
                ActiveRow.Cells("ps_calc_marza_JMJ").Value = frm.CurrentObject.Kalk_Marza_PO_JMJ
                ActiveRow.Cells("ps_calc_marza_percent").Value = frm.CurrentObject.Kalk_Marza_Percent
                ActiveRow.Cells("ps_calc_marza_ukupno").Value = frm.CurrentObject.Kalk_Marza_Ukupno
                ' Calculation results are copied as produced by the dialog; this method does no
                ' arithmetic of its own.
                ActiveRow.Cells("ps_calc_vpc").Value = frm.CurrentObject.Kalk_VPC
                ActiveRow.Cells("ps_calc_pdv_id_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(frm.CurrentObject.Kalk_PDV_Grupa_ID)
                ActiveRow.Cells("gpdv_calc_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(frm.CurrentObject.Kalk_PDV_Grupa_Name)
                ActiveRow.Cells("gpdv_calc_postotak").Value = frm.CurrentObject.Kalk_PDV_Grupa_Postotak
                ActiveRow.Cells("ps_calc_mpc").Value = frm.CurrentObject.Kalk_MPC

                ' Stare kalkulacije - zbog razlike u cijenama
                ActiveRow.Cells("ps_old_vpc").Value = frm.CurrentObject.Old_VPC
                ' The old VAT group and old prices are written back so the price-difference data
                ' stays in step with the edited line.
                ActiveRow.Cells("ps_old_pdv_id_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(frm.CurrentObject.Old_PDV_Grupa_ID)
                ActiveRow.Cells("gpdv_old_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(frm.CurrentObject.Old_PDV_Grupa_Name)
                ActiveRow.Cells("gpdv_old_postotak").Value = frm.CurrentObject.Old_PDV_Grupa_Postotak
                ActiveRow.Cells("ps_old_mpc").Value = frm.CurrentObject.Old_MPC

                ' Podaci za zaduženje
                ActiveRow.Cells("ps_pov_naknada").Value = frm.CurrentObject.Kalk_Pov_Naknada
                ' The per-unit return fee goes to ps_pov_naknada and the debit total goes to
                ' ps_tot_pov_naknada, two separate columns.
                ActiveRow.Cells("ps_tot_pov_naknada").Value = frm.CurrentObject.Zaduzenje_POV_NAK
                ActiveRow.Cells("ps_zaduzenje_vpc").Value = frm.CurrentObject.Zaduzenje_VPC
                ActiveRow.Cells("ps_zaduzenje_pdv").Value = frm.CurrentObject.Zaduzenje_PDV
                ActiveRow.Cells("ps_zaduzenje_mpc").Value = frm.CurrentObject.Zaduzenje_MPC

                ' Izbroji sve podatke
                RecalculateAndRedisplay_Count_Data()

                ' Redisplay grida sa novim podacima
                Redisplay_GridHeader()

                ' Selektuj izmjenjeni artikal
                mod_ultra_grid_SelectRow(UltraGrid_Main, "ps_id_pk", CStr(frm.CurrentObject.ID))
                ' The selection helper may not find a row, so the active row is checked before it
                ' is scrolled into view in the first row scroll region.
                If Not UltraGrid_Main.ActiveRow Is Nothing Then UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)

                ' Setting the dirty flag marks the form as having unsaved changes.
                IsFormDirty = True

                ' The log entry takes the article name, quantity and wholesale price from
                ' ArtikalObj and StavkaObj, the objects passed to SetData, not from
                ' frm.CurrentObject. The format uses the current culture, so 1234.5 prints as
                ' "1,234.50" under en-US and "1.234,50" under a culture with comma decimals.
                mod_LOG_POVIJEST_AKTIVNOSTI.mod_activity_INSERT_ACTIVITY("Izmjena stavke primke", "Broj primke: " & CStr(Current_Obj.RedniBrojUSistemu) & ", Artikal: " & ArtikalObj.naziv & ", Količina: " & StavkaObj.Nab_Kolicina.ToString("####,##0.00") & ", Nab.VPC: " & StavkaObj.Nab_VPC.ToString("####,##0.00"))
            End If

            ' This runs after both the OK and the cancel path; an exception raised earlier in the
            ' Try block jumps straight to the Catch.
            frm.Dispose()

        Catch ex As Exception
            ' Any failure is shown to the user as the full exception text in an error message box.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()

            ' The error file entry puts a fixed code string on its own line above the exception
            ' details.
            mod_log_ErrorFileWrite("8520110032" & vbCrLf & ex.ToString)
        End Try
    End Sub


#End Region

#End Region

#End Region

#End Region

End Class
