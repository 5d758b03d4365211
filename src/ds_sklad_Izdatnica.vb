Partial Class ds_sklad_Izdatnica
End Class
