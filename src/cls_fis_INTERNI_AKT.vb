''' <summary>
''' Holds the company details, a premises label and three string-only DataTables (premises, payment
''' devices per premises, operators) for a printed decision document, and produces that document's
''' fixed Croatian paragraphs. New creates the empty tables first. The Insert methods then append
''' rows by position. The GetReportText methods read the company fields and OznakaPoslovnogProstora
''' when called, so those must be set before the text is fetched. Every method catches its own
''' exceptions and logs them with a distinct numeric code, then returns an empty string or Nothing,
''' or just stops adding rows, instead of throwing.
''' </summary>
Public Class cls_fis_INTERNI_AKT

   Public ImeVlasnika As String
   Public CompanyName As String
   Public CompanyAddress As String
   Public CompanyPlace As String
   Public CompanyOIB As String

   Public PocetakPrimjene_Date As DateTime

   ''' <summary>
   ''' Read only when GetReportText_3 and GetReportText_4 run, so it must name the premises the next
   ''' section is about at the moment those are called.
   ''' </summary>
   Public OznakaPoslovnogProstora As String
   Public DTable_PoslovniProstori As DataTable
   ''' <summary>
   ''' Each row pairs a premises label with a device name, so the devices of all premises accumulate
   ''' in this one table.
   ''' </summary>
   Public DTable_NaplatniUredaji As DataTable
   Public DTable_Operateri As DataTable


   Public Sub New()
      Try
         ' Each helper returns a new table, or Nothing if it failed. In that case the later Insert
         ' calls for that table fail and are only logged.
         DTable_PoslovniProstori = CreateEmpty_DTable_PoslovniProstori()
         DTable_NaplatniUredaji = CreateEmpty_DTable_NaplatniUredaji()
         DTable_Operateri = CreateEmpty_DTable_Operateri()
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504000" & vbNewLine & ex.ToString)
      End Try
   End Sub

   Public Function GetReportText_FIRST() As String
      Dim myTxt As String
      Try
         myTxt = ""
         myTxt = "Temeljem članka 11. stavka 2. Zakona o fiskalizaciji u prometu gotovinom (Narodne novine, broj 133/12),"
         ' Each value is followed by a comma, and an unset (Nothing) field concatenates as an
         ' empty string. For example, name A, address B, place C and OIB 1 give "... A, B, C, OIB:
         ' 1, donosi".
         myTxt = myTxt & " " & Me.CompanyName & ","
         myTxt = myTxt & " " & Me.CompanyAddress & ","
         myTxt = myTxt & " " & Me.CompanyPlace & ","
         myTxt = myTxt & " OIB: " & Me.CompanyOIB & ","
         myTxt = myTxt & " donosi"

         Return myTxt
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504001" & vbNewLine & ex.ToString)
         Return ""
      End Try
   End Function

   Public Function GetReportText_SECOND() As String
      Dim myTxt As String
      Try
         myTxt = ""
         myTxt = "o pravilima slijednosti numeričkih brojeva računa, o poslovnom prostoru, oznakama poslovnog prostora i operatera na naplatnim uređajima"
         Return myTxt
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504002" & vbNewLine & ex.ToString)
         Return ""
      End Try
   End Function


   Public Function GetReportText_1() As String
      Dim myTxt As String
      Try
         myTxt = ""
         myTxt = "Ovom Odlukom uređuje se popis poslovnih prostora s pripadajućim adresama i oznakama poslovnih prostora i operatera na naplatnim uređajima, radno vrijeme te pravilo slijednosti numeričkih brojeva računa."

         Return myTxt
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504003" & vbNewLine & ex.ToString)
         Return ""
      End Try
   End Function

   Public Function GetReportText_2() As String
      Dim myTxt As String
      Try
         myTxt = "Numerički broj računa po svakom poslovnom prostoru počinje s datumom"
         ' The run of underscores leaves an empty blank in the text where the start date would go;
         ' no date field is inserted here.
         myTxt = myTxt & "  ___________________  "
         myTxt = myTxt & "godine od rednog broja 1 do broja n na dan 31. prosinca tekuće godine poštujući pravilo slijednosti. Popis svih poslovnih prostora sa oznakama, pripadajućim adresama, radnim vremenomi oznakom slijednosti, daju se u tablici u nastavku:"
         Return myTxt
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504004" & vbNewLine & ex.ToString)
         Return ""
      End Try
   End Function

   Public Function GetReportText_3() As String
      Dim myTxt As String
      Try
         myTxt = ""
         myTxt = "U poslovnom prostoru"
         ' The label is padded with a space on each side; if it is unset, the two spaces end up
         ' side by side.
         myTxt = myTxt & " " & Me.OznakaPoslovnogProstora & " "
         myTxt = myTxt & "imamo naplatne uređaje koji se daju u tablici u nastavku:"
         Return myTxt
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504005" & vbNewLine & ex.ToString)
         Return ""
      End Try
   End Function

   Public Function GetReportText_4() As String
      Dim myTxt As String
      Try
         myTxt = ""
         myTxt = "Na svim naplatnim uređajima u poslovnom prostoru"
         myTxt = myTxt & " " & Me.OznakaPoslovnogProstora & " "
         myTxt = myTxt & "odobren je rad slijedećim operaterima:"
         Return myTxt
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504006" & vbNewLine & ex.ToString)
         Return ""
      End Try
   End Function

   Public Function GetReportText_5() As String
      Dim myTxt As String
      Try
         myTxt = ""
         myTxt = "Ova Odluka stupa na snagu"
         ' Both the entry-into-force date and the application date are left as underscore blanks,
         ' as in GetReportText_2.
         myTxt = myTxt & "  ___________________  "
         myTxt = myTxt & "godine i primjenjuje se od"
         myTxt = myTxt & "  ___________________  "
         myTxt = myTxt & "godine."
         Return myTxt
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504007" & vbNewLine & ex.ToString)
         Return ""
      End Try
   End Function

   ''''''''''DTABLE
   Public Function CreateEmpty_DTable_PoslovniProstori()
      Try
         Dim myDTable As New DataTable
         ' Rows.Add fills columns by position, so this column order is the order in which
         ' Insert_IntoDataTable_PoslovniProstori's four arguments are stored.
         myDTable.Columns.Add("ozn_posl_prostora", Type.GetType("System.String"))
         myDTable.Columns.Add("adresa_posl_prostora", Type.GetType("System.String"))
         myDTable.Columns.Add("radno_vrijeme", Type.GetType("System.String"))
         myDTable.Columns.Add("oznaka_slijednosti", Type.GetType("System.String"))
         Return myDTable
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504008" & vbNewLine & ex.ToString)
         Return Nothing
      End Try
   End Function
   ''' <summary>
   ''' Declared without As, so like the other CreateEmpty helpers it returns Object, which New
   ''' converts implicitly when assigning it to the DataTable field.
   ''' </summary>
   Public Function CreateEmpty_DTable_NaplatniUredaji()
      Try
         Dim myDTable As New DataTable
         myDTable.Columns.Add("ozn_posl_prostora", Type.GetType("System.String"))
         myDTable.Columns.Add("ozn_nap_uredaja", Type.GetType("System.String"))
         Return myDTable
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504009" & vbNewLine & ex.ToString)
         Return Nothing
      End Try
   End Function
   Public Function CreateEmpty_DTable_Operateri()
      Try
         Dim myDTable As New DataTable
         myDTable.Columns.Add("oznaka_operatera", Type.GetType("System.String"))
         myDTable.Columns.Add("ime_operatera", Type.GetType("System.String"))
         myDTable.Columns.Add("oib_operatera", Type.GetType("System.String"))
         Return myDTable
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504010" & vbNewLine & ex.ToString)
         Return Nothing
      End Try
   End Function


   Public Sub Insert_IntoDataTable_PoslovniProstori(ByVal inOznaka As String, ByVal Adresa As String, ByVal RadnoVrijeme As String, ByVal OznakaSlijednosti As String)
      Try
         ' Arguments land on ozn_posl_prostora, adresa_posl_prostora, radno_vrijeme and
         ' oznaka_slijednosti in that order; a repeated label is added again as a new row.
         DTable_PoslovniProstori.Rows.Add(inOznaka, Adresa, RadnoVrijeme, OznakaSlijednosti)
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504011" & vbNewLine & ex.ToString)
      End Try
   End Sub

   Public Sub Insert_IntoDataTable_NaplatniUredaji(ByVal OznakaPP As String, ByVal inDTable As DataTable)
      Try
         Dim I As Integer
         ' Example: OznakaPP "PP1" and an input with two rows whose ks_name values are K1 and K2
         ' add (PP1, K1) and (PP1, K2). An empty input adds nothing. If ks_name is missing, the
         ' first row throws and the rest is skipped after logging.
         For I = 0 To inDTable.Rows.Count - 1
            DTable_NaplatniUredaji.Rows.Add(OznakaPP, inDTable.Rows(I)("ks_name"))
         Next
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504012" & vbNewLine & ex.ToString)
      End Try
   End Sub

   Public Sub Insert_IntoDataTable_Operateri(ByVal inDTable As DataTable)

      Try
         Dim i As Integer
         For i = 0 To inDTable.Rows.Count - 1
            ' The source must have dj_oznaka, dj_name and dj_oib columns. If a column is missing,
            ' nothing is added. If a later row fails, the rows already copied stay in the table.
            DTable_Operateri.Rows.Add(inDTable.Rows(i).Item("dj_oznaka"), _
                                      inDTable.Rows(i).Item("dj_name"), _
                                      inDTable.Rows(i).Item("dj_oib"))
         Next
      Catch ex As Exception
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("1006504013" & vbNewLine & ex.ToString)
      End Try

   End Sub


End Class
