''' <summary>
''' Builds a discount summary per tax rate from a caller's table. SetData copies the table sorted by
''' gpdv_postotak and adds twelve columns. For each row it fills them with the discounted figures,
''' those figures scaled up to the undiscounted total, and their differences. It then sums those
''' columns over all rows into the Total_ fields, which therefore hold values only after SetData and
''' reflect its last call. The caller's table keeps its schema, though its default view stays
''' sorted.
''' </summary>
Public Class cls_izvj_Rest_POPUSTI_IZVJESTAJ

    'ova klasa slusi za sve vrste popusta
    'SjedAg-Kupci, DIREKTNI popusti VIP/Zaposlenik, CIJENE Sniženje artikala, RADNO VRIJEME POPUST, RADNO VRIJEME CIJENA


    Public Query_Date_Start As DateTime
    Public Query_Date_End As DateTime


    ''' <summary>
    ''' Holds Nothing until SetData runs. Each call replaces it with a fresh sorted copy that
    ''' carries the extra columns.
    ''' </summary>
    Public DTable_Rekap_Poreza_FULL As DataTable


    ''' <summary>
    ''' These fields hold the sums of the BezPopusta_ columns, rounded to two decimals after
    ''' summing.
    ''' </summary>
    Public Total_BEZ_POPUSTA_PovNak As Double
    Public Total_BEZ_POPUSTA_Osnovica As Double
    Public Total_BEZ_POPUSTA_PDV As Double
    Public Total_BEZ_POPUSTA_Ukupno As Double


    Public Total_SA_POPUSTOM_PovNak As Double
    Public Total_SA_POPUSTOM_Osnovica As Double
    Public Total_SA_POPUSTOM_PDV As Double
    Public Total_SA_POPUSTOM_Ukupno As Double


    ''' <summary>
    ''' These fields hold the sums of the Razlika_ columns, each being the undiscounted value minus
    ''' the discounted one, so a discount gives positive numbers.
    ''' </summary>
    Public Total_RAZLIKA_PovNak As Double
    Public Total_RAZLIKA_Osnovica As Double
    Public Total_RAZLIKA_PDV As Double
    Public Total_RAZLIKA_Ukupno As Double

    Sub New()

    End Sub

    ''' <summary>
    ''' in_DTable needs the columns gpdv_postotak, TOTAL_BEZ_POPUSTA, TOTAL, POV_NAK and PDV.
    ''' Passing a table that already has the added columns, such as DTable_Rekap_Poreza_FULL itself,
    ''' makes Columns.Add throw DuplicateNameException.
    ''' </summary>
    Public Sub SetData(ByVal in_DTable As DataTable)


        'sort by stopa poreza
        Dim TMP_DView As DataView
        TMP_DView = in_DTable.DefaultView
        TMP_DView.Sort = "gpdv_postotak"
        Me.DTable_Rekap_Poreza_FULL = TMP_DView.ToTable()


        'add fields
        DTable_Rekap_Poreza_FULL.Columns.Add("SaPopustom_TOT_POV_NAK", Type.GetType("System.Double"))
        DTable_Rekap_Poreza_FULL.Columns.Add("SaPopustom_TOT_OSNOVICA", Type.GetType("System.Double"))
        DTable_Rekap_Poreza_FULL.Columns.Add("SaPopustom_TOT_PDV", Type.GetType("System.Double"))
        DTable_Rekap_Poreza_FULL.Columns.Add("SaPopustom_TOTAL", Type.GetType("System.Double"))


        DTable_Rekap_Poreza_FULL.Columns.Add("BezPopusta_TOT_POV_NAK", Type.GetType("System.Double"))
        DTable_Rekap_Poreza_FULL.Columns.Add("BezPopusta_TOT_OSNOVICA", Type.GetType("System.Double"))
        DTable_Rekap_Poreza_FULL.Columns.Add("BezPopusta_TOT_PDV", Type.GetType("System.Double"))
        DTable_Rekap_Poreza_FULL.Columns.Add("BezPopusta_TOTAL", Type.GetType("System.Double"))


        DTable_Rekap_Poreza_FULL.Columns.Add("Razlika_TOT_POV_NAK", Type.GetType("System.Double"))
        DTable_Rekap_Poreza_FULL.Columns.Add("Razlika_TOT_OSNOVICA", Type.GetType("System.Double"))
        DTable_Rekap_Poreza_FULL.Columns.Add("Razlika_TOT_PDV", Type.GetType("System.Double"))
        DTable_Rekap_Poreza_FULL.Columns.Add("Razlika_TOTAL", Type.GetType("System.Double"))


        Dim TOTAL_BEZ_POPUSTA As Double
        Dim TOTAL As Double
        Dim POV_NAK As Double
        Dim PDV As Double


        Dim pomOsnovica As Double
        Dim pomFaktor As Double


        Dim Tmp_BezPopusta_TOTAL As Double
        Dim Tmp_BezPopusta_TOT_POV_NAK As Double
        Dim Tmp_BezPopusta_TOT_OSNOVICA As Double
        Dim Tmp_BezPopusta_TOT_PDV As Double

        For Each row As DataRow In DTable_Rekap_Poreza_FULL.Rows

            'total bez popusta -NE TREBA IZRACUNAVATI------------------
            TOTAL_BEZ_POPUSTA = mod_convert_data_DB_To_APP_Get_DOUBLE(row("TOTAL_BEZ_POPUSTA"))
            '----------------

            'total sa popustom----------------
            TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(row("TOTAL"))
            POV_NAK = mod_convert_data_DB_To_APP_Get_DOUBLE(row("POV_NAK"))
            PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(row("PDV"))
            ' The base is derived rather than read: it is what remains of TOTAL after POV_NAK and
            ' PDV, rounded to two decimals.
            pomOsnovica = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(TOTAL - POV_NAK - PDV, 2)
            '----------------

            'koeficijent


            If TOTAL <> 0 Then
                ' The factor scales each discounted part up to the undiscounted level. Example:
                ' TOTAL 80, TOTAL_BEZ_POPUSTA 100, POV_NAK 0 and PDV 16 give a base of 64 and a
                ' factor of 1.25. The undiscounted PDV is then 20 and the base 80, with
                ' differences of 4 for PDV, 16 for the base and 20 for the total.
                pomFaktor = TOTAL_BEZ_POPUSTA / TOTAL
            Else
                ' This avoids dividing by a zero TOTAL. With factor 1 the undiscounted parts equal
                ' the discounted ones, while BezPopusta_TOTAL still takes TOTAL_BEZ_POPUSTA as
                ' read.
                pomFaktor = 1
            End If


            ' The undiscounted total is copied, not scaled, while its parts are scaled and rounded
            ' separately, so they need not add up to it to the cent.
            Tmp_BezPopusta_TOTAL = TOTAL_BEZ_POPUSTA
            Tmp_BezPopusta_TOT_POV_NAK = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(POV_NAK * pomFaktor, 2)

            Tmp_BezPopusta_TOT_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(PDV * pomFaktor, 2)
            Tmp_BezPopusta_TOT_OSNOVICA = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pomOsnovica * pomFaktor, 2)

            row("SaPopustom_TOT_POV_NAK") = POV_NAK
            row("SaPopustom_TOT_OSNOVICA") = pomOsnovica
            row("SaPopustom_TOT_PDV") = PDV
            row("SaPopustom_TOTAL") = TOTAL


            row("BezPopusta_TOT_POV_NAK") = Tmp_BezPopusta_TOT_POV_NAK
            row("BezPopusta_TOT_OSNOVICA") = Tmp_BezPopusta_TOT_OSNOVICA
            row("BezPopusta_TOT_PDV") = Tmp_BezPopusta_TOT_PDV
            row("BezPopusta_TOTAL") = TOTAL_BEZ_POPUSTA


            row("Razlika_TOT_POV_NAK") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Tmp_BezPopusta_TOT_POV_NAK - POV_NAK, 2)
            row("Razlika_TOT_OSNOVICA") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Tmp_BezPopusta_TOT_OSNOVICA - pomOsnovica, 2)
            row("Razlika_TOT_PDV") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Tmp_BezPopusta_TOT_PDV - PDV, 2)
            row("Razlika_TOTAL") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(TOTAL_BEZ_POPUSTA - TOTAL, 2)

        Next


        '------ UKUPNO----------------
        Total_BEZ_POPUSTA_Osnovica = 0
        Total_BEZ_POPUSTA_PDV = 0
        Total_BEZ_POPUSTA_PovNak = 0
        Total_BEZ_POPUSTA_Ukupno = 0

        Total_SA_POPUSTOM_Osnovica = 0
        Total_SA_POPUSTOM_PDV = 0
        Total_SA_POPUSTOM_PovNak = 0
        Total_SA_POPUSTOM_Ukupno = 0

        Total_RAZLIKA_Osnovica = 0
        Total_RAZLIKA_PDV = 0
        Total_RAZLIKA_PovNak = 0
        Total_RAZLIKA_Ukupno = 0

        ' Sums the values already written to the rows, so the totals match the per-rate columns.
        For Each row As DataRow In DTable_Rekap_Poreza_FULL.Rows

            Total_SA_POPUSTOM_PovNak += mod_convert_data_DB_To_APP_Get_DOUBLE(row("SaPopustom_TOT_POV_NAK"))
            Total_SA_POPUSTOM_Osnovica += mod_convert_data_DB_To_APP_Get_DOUBLE(row("SaPopustom_TOT_OSNOVICA"))
            Total_SA_POPUSTOM_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(row("SaPopustom_TOT_PDV"))
            Total_SA_POPUSTOM_Ukupno += mod_convert_data_DB_To_APP_Get_DOUBLE(row("SaPopustom_TOTAL"))

            Total_BEZ_POPUSTA_PovNak += mod_convert_data_DB_To_APP_Get_DOUBLE(row("BezPopusta_TOT_POV_NAK"))
            Total_BEZ_POPUSTA_Osnovica += mod_convert_data_DB_To_APP_Get_DOUBLE(row("BezPopusta_TOT_OSNOVICA"))
            Total_BEZ_POPUSTA_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(row("BezPopusta_TOT_PDV"))
            Total_BEZ_POPUSTA_Ukupno += mod_convert_data_DB_To_APP_Get_DOUBLE(row("BezPopusta_TOTAL"))

            Total_RAZLIKA_PovNak += mod_convert_data_DB_To_APP_Get_DOUBLE(row("Razlika_TOT_POV_NAK"))
            Total_RAZLIKA_Osnovica += mod_convert_data_DB_To_APP_Get_DOUBLE(row("Razlika_TOT_OSNOVICA"))
            Total_RAZLIKA_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(row("Razlika_TOT_PDV"))
            Total_RAZLIKA_Ukupno += mod_convert_data_DB_To_APP_Get_DOUBLE(row("Razlika_TOTAL"))

        Next

        '------ ROUND UKUPNO-ovi
        Total_BEZ_POPUSTA_Osnovica = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_BEZ_POPUSTA_Osnovica, 2)
        Total_BEZ_POPUSTA_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_BEZ_POPUSTA_PDV, 2)
        Total_BEZ_POPUSTA_PovNak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_BEZ_POPUSTA_PovNak, 2)
        Total_BEZ_POPUSTA_Ukupno = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_BEZ_POPUSTA_Ukupno, 2)

        Total_SA_POPUSTOM_Osnovica = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_SA_POPUSTOM_Osnovica, 2)
        Total_SA_POPUSTOM_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_SA_POPUSTOM_PDV, 2)
        Total_SA_POPUSTOM_PovNak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_SA_POPUSTOM_PovNak, 2)
        Total_SA_POPUSTOM_Ukupno = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_SA_POPUSTOM_Ukupno, 2)

        Total_RAZLIKA_Osnovica = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_RAZLIKA_Osnovica, 2)
        Total_RAZLIKA_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_RAZLIKA_PDV, 2)
        Total_RAZLIKA_PovNak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_RAZLIKA_PovNak, 2)
        Total_RAZLIKA_Ukupno = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Total_RAZLIKA_Ukupno, 2)


    End Sub

End Class
