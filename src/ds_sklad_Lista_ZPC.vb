Partial Class ds_sklad_Lista_ZPC
End Class
