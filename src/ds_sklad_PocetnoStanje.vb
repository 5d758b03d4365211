Partial Class ds_sklad_PocetnoStanje
End Class
