''' <summary>
''' Lista artikala s KPD šiframa: redovi tablice artikala (Osnovno_Get_ARTIKLI) s dodanim stupcima
''' KPD šifrarnika (A_SIFRA/A_NAZIV, col_00_*, col_00x0_*, col_00x00_*, col_00x00x0_*, col_00x00x00_*,
''' KPD_FULL_INFO) kako ih čita izvještaj Rep_Rest_KPD_Sifrarnik_Artikli. Šifra artikla (ar_kpd_sifra)
''' traži se u šifrarniku po col_00x00x00_SIFRA; bez šifrarnika stupci KPD ostaju prazni.
''' </summary>
Public Class cls_osn_ARTIKAL_KPD_List

    Public Artikli_KPD_Sifre_DTable As DataTable
    Public Artikli_KPD_Sifre_DView As DataView

    Public SortBy_Index As Integer
    Public SortBy_Description As String = ""

    Public Var_Count_ARTIKLI_Sa_KPD_Sifrom As Integer
    Public Var_Count_ARTIKLI_Bez_KPD_Sifre As Integer

    Private KPD_Sifrarnik As DataTable
    ''' <summary>
    ''' Set_KPD_Info copies these as six SIFRA/NAZIV pairs (indexes 0 to 11), so each code column
    ''' must stay directly before its name column. KPD_FULL_INFO must stay last, because it is built
    ''' by Set_KPD_Info rather than copied from the code-list row.
    ''' </summary>
    Private Shared ReadOnly KPD_Kolone() As String = {"A_SIFRA", "A_NAZIV", "col_00_SIFRA", "col_00_NAZIV", "col_00x0_SIFRA", "col_00x0_NAZIV",
                                                       "col_00x00_SIFRA", "col_00x00_NAZIV", "col_00x00x0_SIFRA", "col_00x00x0_NAZIV",
                                                       "col_00x00x00_SIFRA", "col_00x00x00_NAZIV", "KPD_FULL_INFO"}

    Public Sub New(ByVal in_Artikli_DTable As DataTable, ByVal in_KPD_Sifrarnik As DataTable)
        Try
            KPD_Sifrarnik = in_KPD_Sifrarnik
            ' Clone copies only the schema. The KPD columns are added before the rows are
            ' imported, so ImportRow has matching columns to fill, and the KPD values start as
            ' null.
            Artikli_KPD_Sifre_DTable = in_Artikli_DTable.Clone
            For Each kol As String In KPD_Kolone
                ' A column that the article table already has under one of these names is kept
                ' with its own type.
                If Not Artikli_KPD_Sifre_DTable.Columns.Contains(kol) Then Artikli_KPD_Sifre_DTable.Columns.Add(kol, Type.GetType("System.String"))
            Next
            For Each row As DataRow In in_Artikli_DTable.Rows
                Artikli_KPD_Sifre_DTable.ImportRow(row)
            Next
            For Each row As DataRow In Artikli_KPD_Sifre_DTable.Rows
                Set_KPD_Info(row, mod_convert_data_DB_To_APP_Get_TEXT(row("ar_kpd_sifra")))
            Next
            ' Set_KPD_Info changes every imported row, so the changes are accepted here and the
            ' rows start as Unchanged. Later edits through Set_KPD_Info then show up as Modified.
            Artikli_KPD_Sifre_DTable.AcceptChanges()
            Artikli_KPD_Sifre_DView = Artikli_KPD_Sifre_DTable.DefaultView
        Catch ex As Exception
            ' If anything fails, the error is only logged, so Artikli_KPD_Sifre_DView can stay
            ' Nothing.
            mod_log_ErrorFileWrite("120310" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Upisuje šifru u redak i popunjava stupce razina KPD šifrarnika za nju (prazno kad je nema).
    ''' </summary>
    Public Sub Set_KPD_Info(ByVal in_Row As DataRow, ByVal in_KPD_Sifra As String)
        in_Row("ar_kpd_sifra") = mod_convert_data_APP_To_DB_Get_TEXT(in_KPD_Sifra)
        For Each kol As String In KPD_Kolone
            ' All KPD columns are cleared first, so a changed or removed code leaves no values
            ' from an earlier lookup.
            in_Row(kol) = DBNull.Value
        Next
        If in_KPD_Sifra.Trim = "" Or KPD_Sifrarnik Is Nothing Then Exit Sub
        For Each kpd_Row As DataRow In KPD_Sifrarnik.Rows
            ' The trimmed codes are compared as text, and only the first matching code-list row is
            ' used because of Exit For. With no match the columns stay null.
            If mod_convert_data_DB_To_APP_Get_TEXT(kpd_Row("col_00x00x00_SIFRA")).Trim = in_KPD_Sifra.Trim Then
                Dim full_info As String = ""
                For i As Integer = 0 To KPD_Kolone.Length - 2 Step 2
                    in_Row(KPD_Kolone(i)) = kpd_Row(KPD_Kolone(i))
                    in_Row(KPD_Kolone(i + 1)) = kpd_Row(KPD_Kolone(i + 1))
                    If full_info <> "" Then full_info &= vbNewLine
                    ' Each level adds one "code name" line, so a full match gives six lines
                    ' separated by newlines.
                    full_info &= mod_convert_data_DB_To_APP_Get_TEXT(kpd_Row(KPD_Kolone(i))) & " " & mod_convert_data_DB_To_APP_Get_TEXT(kpd_Row(KPD_Kolone(i + 1)))
                Next
                in_Row("KPD_FULL_INFO") = full_info
                Exit For
            End If
        Next
    End Sub

    Public Sub Recalculate_COUNT()
        Var_Count_ARTIKLI_Sa_KPD_Sifrom = 0
        Var_Count_ARTIKLI_Bez_KPD_Sifre = 0
        For Each row As DataRow In Artikli_KPD_Sifre_DTable.Rows
            ' Rows marked Deleted are skipped, because reading their fields throws.
            If row.RowState = DataRowState.Deleted Then Continue For
            ' A code made only of spaces counts as an article without a KPD code.
            If mod_convert_data_DB_To_APP_Get_TEXT(row("ar_kpd_sifra")).Trim = "" Then
                Var_Count_ARTIKLI_Bez_KPD_Sifre += 1
            Else
                Var_Count_ARTIKLI_Sa_KPD_Sifrom += 1
            End If
        Next
    End Sub

End Class
