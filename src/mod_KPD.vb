''' <summary>
''' KPD šifrarnik (klasifikacija proizvoda po djelatnostima) za šifre artikala. Učitava se jednom pri
''' pokretanju (korak inicijalizacije resursa) iz datoteke šifrarnika u mapi postavki: DataTable s jednim
''' retkom po šifri i stupcima razina A_SIFRA/A_NAZIV, col_00_*, col_00x0_*, col_00x00_*, col_00x00x0_*,
''' col_00x00x00_*. Bez datoteke šifrarnik ostaje Nothing, pa odabir KPD šifre javlja da šifrarnik nije učitan.
''' </summary>
Module mod_KPD

    Public str_CONFIG_FILE_NAME_KPD_Sifrarnik As String = "cnfg\kpd_sifrarnik.bps"

    Public varPub_KPS_Sifrarnik As DataTable

    Public Sub Load_KPD()
        Try
            varPub_KPS_Sifrarnik = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_KPD_Sifrarnik), DataTable)
        Catch ex As Exception
            varPub_KPS_Sifrarnik = Nothing
            mod_log_ErrorFileWrite("2701119760000" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Module
