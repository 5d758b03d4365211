Partial Class ds_sklad_Lista_Primke
    Partial Class dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable

    End Class

    Partial Class dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable

    End Class

End Class
