''' <summary>
''' Holds one Boolean flag per report, saying whether that list may be printed in the external
''' SIMKNJIG, as the comment below states. GetNumberOfIncludedReports counts how many flags are set.
''' The class is marked Serializable, so the whole set of flags can be stored and restored as one
''' object by .NET serialization. There are 22 flags in three groups: financial and material
''' reports, warehouse lists, and bill lists. Each flag is a public field, so callers set the flags
''' directly and then call the count.
''' </summary>
<Serializable>
Public Class cls_settings_ext_sust_knjig_izvjestaji

    'ZA DA LI SE MOGU ISPISIVATI LISTE U EXT SIMKNJIG
    Public UseReport_IZVJ_FIN_OSNOVNO As Boolean
    Public UseReport_IZVJ_FIN_DJELATNICI As Boolean
    Public UseReport_IZVJ_FIN_DJELATNICI_PLACANJA As Boolean
    Public UseReport_IZVJ_FIN_VRSTE_PLACANJA1 As Boolean
    Public UseReport_IZVJ_FIN_VRSTE_PLACANJA_POREZI As Boolean
    Public UseReport_IZVJ_FIN_GRUPAMA As Boolean
    Public UseReport_IZVJ_FIN_KATEG_ARTIKALA As Boolean
    Public UseReport_IZVJ_FIN_NAPOJNICE As Boolean
    Public UseReport_IZVJ_FIN_PROMET_I_NAPOJNICE As Boolean
    Public UseReport_IZVJ_MAT_PRODANI_ARTIKLI As Boolean
    Public UseReport_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA As Boolean
    Public UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA As Boolean
    Public UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA As Boolean
    Public UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA As Boolean
    Public UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_I_POREZIMA As Boolean

    ''' <summary>
    ''' Warehouse report flags. Each one adds 1 to the count when set.
    ''' </summary>
    Public UseReport_SKLAD_LISTA_PRIMKI As Boolean
    Public UseReport_SKLAD_LISTA_INVENTURA As Boolean
    Public UseReport_SKLAD_LISTA_IZDATNICA As Boolean
    Public UseReport_SKLAD_STANJE As Boolean
    Public UseReport_SKLAD_KNJIGA_POPISA As Boolean

    ''' <summary>
    ''' Bill list flags. These are the last two checked by the count.
    ''' </summary>
    Public UseReport_RACUNI_LISTA As Boolean
    Public UseReport_RACUNI_LISTA_SA_STAVKAMA As Boolean

    ''' <summary>
    ''' Returns 0 to 22. For example, if only UseReport_IZVJ_FIN_OSNOVNO and UseReport_SKLAD_STANJE
    ''' are True, the result is 2. A new flag is not counted unless a matching If block is added
    ''' here.
    ''' </summary>
    Public Function GetNumberOfIncludedReports() As Integer

        ' Starts at zero, so a fresh instance with every flag False returns 0.
        GetNumberOfIncludedReports = 0

        If UseReport_IZVJ_FIN_OSNOVNO Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_FIN_DJELATNICI Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_FIN_DJELATNICI_PLACANJA Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_FIN_VRSTE_PLACANJA1 Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_FIN_VRSTE_PLACANJA_POREZI Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_FIN_GRUPAMA Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_FIN_KATEG_ARTIKALA Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_FIN_NAPOJNICE Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_FIN_PROMET_I_NAPOJNICE Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_MAT_PRODANI_ARTIKLI Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_I_POREZIMA Then
            GetNumberOfIncludedReports += 1
        End If

        ' From here the warehouse flags are counted, in the same order as they are declared.
        If UseReport_SKLAD_LISTA_PRIMKI Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_SKLAD_LISTA_INVENTURA Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_SKLAD_LISTA_IZDATNICA Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_SKLAD_STANJE Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_SKLAD_KNJIGA_POPISA Then
            GetNumberOfIncludedReports += 1
        End If

        If UseReport_RACUNI_LISTA Then
            GetNumberOfIncludedReports += 1
        End If

        ' This is the last check, and the function returns the value it has built up.
        If UseReport_RACUNI_LISTA_SA_STAVKAMA Then
            GetNumberOfIncludedReports += 1
        End If

    End Function

End Class
