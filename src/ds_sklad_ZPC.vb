Partial Class ds_sklad_ZPC
End Class
