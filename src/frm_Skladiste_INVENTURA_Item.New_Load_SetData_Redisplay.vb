' Shows one inventory document (cls_sklad_INVENTURA_Item) as a grid of items, with header labels
' and totals for the difference and the counted stock. The constructor builds the controls and
' picks the border style, and Load fills every caption. SetData then binds the object, applies the
' view for the current mode, sorts the rows, recalculates the totals and redraws the labels. The
' methods share Current_Obj, enum_FormMode and IsFormDirty. Load, SetData and KeyDown all branch
' on enum_FormMode, so its value at each call decides which texts, keys and view apply.
' FormClosing asks for confirmation only in an editable form whose state is dirty.
Partial Public Class frm_Skladiste_INVENTURA_Item
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Display_GUI runs after InitializeComponent, so the designer's controls already exist. Any
    ''' exception is logged with its code and swallowed, so the form can still open partly set up.
    ''' </summary>
    Public Sub New()

        Try

            InitializeComponent()

            Display_GUI()

            ' The configuration flag gives the window a fixed single border when it is on, and no
            ' border at all when it is off.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle 'ZA DEBUG
            Else
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception

            mod_log_ErrorFileWrite("212344550000" & vbNewLine & ex.ToString)
        End Try

    End Sub

#Region " Public Members "
    Public NeedToSaveOnExit As Boolean = True
    ''' <summary>
    ''' When this is False, FormClosing skips every confirmation prompt and lets the form close.
    ''' </summary>
    Public NeedMsgBoxOnExit As Boolean = True
    ''' <summary>
    ''' It is declared without a type, so it holds an Object. Load resets it to False, and
    ''' FormClosing compares it to True to decide whether to ask before closing.
    ''' </summary>
    Dim IsFormDirty = False
    Dim CurGridView As Integer = 1

#End Region
#Region " Private Members "

#End Region

    ''' <summary>
    ''' Captions are set before anything else. The resize handler is called directly with Nothing
    ''' for sender and e, so it must not read either argument.
    ''' </summary>
    Private Sub frm_skladiste_inventura_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Call SetAllStaticStrings()

            Me.IsFormDirty = False
            Call Panel_Bottom_Buttons_Resize(Nothing, Nothing)

        Catch ex As Exception
            mod_log_ErrorFileWrite("212344550001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' In read-only mode only view, sort, print, calculator, calendar and Escape respond. Any other
    ''' mode adds the keys for adding, group adding, editing and deleting items, the header
    ''' definition, cancelling and posting. Escape sets DialogResult to Cancel, which closes a modal
    ''' form and so passes through FormClosing.
    ''' </summary>
    Private Sub frm_skladiste_inventura_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If enum_FormMode = Enum_DialogMode.VIEW_READONLY Then
                Select Case (e.KeyCode)

                    Case Keys.F1
                        StartOption_PRIKAZ()
                    Case Keys.F2
                        StartOption_REDOSLIJED()
                    Case Keys.F7
                        StartOption_PRINT()
                    Case Keys.F10
                        memFrm_Calculator.ShowDialog()
                    Case Keys.F11
                        memFrm_Calendar.ShowDialog()
                    Case Keys.Escape
                        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                End Select
            Else
                Select Case (e.KeyCode)

                    Case Keys.F1
                        StartOption_PRIKAZ()
                    Case Keys.F2
                        StartOption_REDOSLIJED()
                    Case Keys.F3
                        StartOption_ADD_STAVKA_GRUPNO()
                    Case Keys.F4
                        StartOption_DEFINICIJA_ZAGLAVLJA()
                    Case Keys.F5
                        StartOption_ADD_STAVKA()
                    Case Keys.F6
                        StartOption_IZMJENA_STAVKA()
                    Case Keys.F8
                        StartOption_BRISI_STAVKU()
                    Case Keys.F10
                        memFrm_Calculator.ShowDialog()
                    Case Keys.F11
                        memFrm_Calendar.ShowDialog()
                    Case Keys.F12
                        StartOption_PONISTI_INVENTURU()
                    Case Keys.F9
                        StartOption_KNJIZENJE()
                    Case Keys.Escape
                        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    ' F7 has a case with no statements, so in edit mode it does nothing.
                    Case Keys.F7
                End Select


            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("212344550002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Closing goes ahead without a prompt in read-only mode, when NeedMsgBoxOnExit is False, or
    ''' when the form is not dirty. Otherwise one of two question boxes is shown. OK runs
    ''' StartOption_EXIT and any other result sets e.Cancel, which keeps the form open.
    ''' </summary>
    Private Sub frm_Skladiste_inventura_main_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If enum_FormMode = Enum_DialogMode.VIEW_READONLY Then GoTo ExitPoint
            If NeedMsgBoxOnExit = False Then GoTo ExitPoint

            If Me.IsFormDirty = True Then
                ' The value of enum_ExitPoruka picks which message text is shown. Both branches
                ' then handle OK and cancel the same way.
                If Me.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO Then
                    Dim obj = New frm_Pub_MESSAGEBOX(frm_inventura_msgBox_ExitAsk_PORUKA_SNIMANJE_ALI_NIJE_PROKNJIZENO, Enum_MessageBox.MSG_QUESTION)
                    obj.ShowDialog()
                    If obj.DialogResult = System.Windows.Forms.DialogResult.OK Then
                        StartOption_EXIT()
                    Else
                        e.Cancel = True
                    End If
                Else
                    Dim obj = New frm_Pub_MESSAGEBOX(frm_inventura_msgBox_ExitAsk_PORUKA_BEZ_SNIMANJA_PROMJENA, Enum_MessageBox.MSG_QUESTION)
                    obj.ShowDialog()
                    If obj.DialogResult = System.Windows.Forms.DialogResult.OK Then
                        StartOption_EXIT()
                    Else
                        e.Cancel = True
                    End If
                End If
            End If

' The GoTo statements jump here to leave the handler without prompting and without cancelling the
' close.
ExitPoint:
        Catch ex As Exception
            mod_log_ErrorFileWrite("212344550003" & vbNewLine & ex.ToString)
        End Try

    End Sub

#Region " Other Subs "

    ''' <summary>
    ''' Fills all captions from the string variables. lbl_main is set only for VIEW_READONLY and
    ''' VIEW_EDIT, so any other mode keeps the designer text. The function-key hint labels treat
    ''' every mode other than read-only as edit.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frm_inventura_Caption
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    Me.lbl_main.Text = frm_inventura_LblMain_PREGLED_INVENTURE
                Case Enum_DialogMode.VIEW_EDIT
                    Me.lbl_main.Text = frm_inventura_LblMain_KREIRANJE_INVENTURE
            End Select

            Me.gbox_zateceno_total.Text = frm_inventura_Gbox_Total_Zateceno
            Me.gbox_razlika_total.Text = frm_inventura_Gbox_Total_Razlika

            Me.lbl_Stat_1.Text = str_PT_VRIJEME_INVENTURE
            Me.lbl_Stat_2.Text = str_PT_BROJ_INVENTURE
            Me.lbl_Stat_3.Text = str_PT_NAPOMENA

            Me.lbl_Stat_7.Text = str_PT_OSNOVICA
            Me.lbl_Stat_8.Text = str_PT_PDV
            Me.lbl_Stat_9.Text = str_PT_UKUPNO
            Me.lbl_Stat_10.Text = str_PT_UK_POV_NAK
            Me.lbl_Stat_12.Text = str_PT_UK_POV_NAK
            Me.lbl_Stat_13.Text = str_PT_OSNOVICA
            Me.lbl_Stat_14.Text = str_PT_PDV
            Me.lbl_Stat_15.Text = str_PT_UKUPNO
            Me.lbl_Stat_16.Text = str_PT_OSNOVICA
            Me.lbl_Stat_17.Text = str_PT_PDV
            Me.lbl_Stat_18.Text = str_PT_UKUPNO
            Me.lbl_Stat_19.Text = str_PT_OSNOVICA
            Me.lbl_Stat_30.Text = str_UKUPNO_NABAVA
            Me.lbl_Stat_31.Text = str_UKUPNO_ZADUZENJE
            Me.lbl_Stat_32.Text = str_UKUPNO_NABAVA
            Me.lbl_Stat_33.Text = str_UKUPNO_ZADUZENJE

            Me.UltraButton_Prikaz.Text = str_Btn_PRIKAZ
            Me.UltraButton_BrisanjeStavke.Text = str_Btn_BrisanjeStavke
            Me.UltraButton_IzmjenaStavke.Text = str_Btn_IzmjenaStavke
            Me.UltraButton_UpisStavke.Text = str_Btn_UnosStavke
            Me.UltraButton_GrupniUpisStavke.Text = str_Btn_GrupniUnosStavke
            Me.UltraButton_Tisak.Text = str_Btn_ISPIS
            Me.UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            Me.UltraButton_DefinicijaZaglavlja.Text = str_Btn_DefinicijaZaglavlja
            Me.UltraButton_PonistiInventuru.Text = str_Btn_PONISTI_INVENTURU
            Me.UltraButton_KnjizenjeInventure.Text = str_Btn_KNJIZENJE_INVENTURE

            If enum_FormMode = Enum_DialogMode.VIEW_READONLY Then
                Me.lbl_F_opt_1.Text = frm_inventura_F_opt_ReadOnly_1
                Me.lbl_F_opt_2.Text = frm_inventura_F_opt_ReadOnly_2
            Else
                Me.lbl_F_opt_1.Text = frm_inventura_F_opt_Edit_1
                Me.lbl_F_opt_2.Text = frm_inventura_F_opt_Edit_2
            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("212344550004" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' The order matters here. Apply_GridListSort must run before Redisplay_GridHeader, because the
    ''' header reads SortBy_Description. Recalculate_ALL must run before Redisplay_Count_Data, so
    ''' the labels show fresh totals.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_sklad_INVENTURA_Item)
        Try
            Me.Current_Obj = InObj
            ' Year 1 is the year of the default DateTime, so it is treated as having no date and
            ' leaves the label blank. Any other value shows as day.month.year hours:minutes.
            If Current_Obj.Nadnevak.Year <> 1 Then
                Me.lbl_nadnevak.Text = Current_Obj.Nadnevak.ToString("dd.MM.yyyy HH:mm")
            Else
                Me.lbl_nadnevak.Text = ""
            End If
            Me.lbl_napomena.Text = Current_Obj.Napomena

            ' -1 marks a document that has no number yet. Any other number is put into the label
            ' through implicit conversion to text.
            If Current_Obj.Broj <> -1 Then
                Me.lbl_broj.Text = Current_Obj.Broj
            Else
                Me.lbl_broj.Text = ""
            End If
            ' The grid is bound to the object's DataView, so the sort that Apply_GridListSort sets
            ' on that view reorders the grid rows.
            Me.UltraGrid_Main.DataSource = Me.Current_Obj.Result_DView


            Select Case Me.enum_FormMode

                Case Enum_DialogMode.VIEW_READONLY
                    Call SetView_READ_ONLY()
                Case Enum_DialogMode.VIEW_EDIT
                    Call SetView_EDIT()

            End Select

            ' Every SetData call resets the order to index 1 (by article name), whatever was
            ' chosen before.
            Current_Obj.SortBy_Index = 1
            Call Me.Apply_GridListSort()

            Current_Obj.Recalculate_ALL()
            Call Me.Redisplay_Count_Data()
            Call Me.Redisplay_GridHeader()

        Catch ex As Exception
            mod_log_ErrorFileWrite("212344550005" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub Redisplay_GridHeader()
        Try
            ' The caption is the grid title, two spaces, the row count, a line break and the sort
            ' description. For example, 25 rows give "<title>:  25" followed by the description on
            ' the next line.
            Me.UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & Me.UltraGrid_Main.Rows.Count & vbNewLine & Me.Current_Obj.SortBy_Description
        Catch ex As Exception
            mod_log_ErrorFileWrite("213344552315" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The "####,##0.00" format groups thousands, always shows two decimals and keeps at least one
    ''' whole digit. For example, 1234.5 becomes 1,234.50, with the separators set by the current
    ''' culture. If any property fails, every label falls back to the literal "0,00", including
    ''' those already filled.
    ''' </summary>
    Public Sub Redisplay_Count_Data()
        Try
            'UKUPNE VRIJEDNOSTI INVENTURE - RAZLIKA
            Me.lbl_Count_POVRATNA_NAKNADA.Text = Current_Obj.Count_Razlika_Count_POVRATNA_NAKNADA.ToString("####,##0.00")
            Me.lbl_Razlika_Nabava_OSNOVICA.Text = Current_Obj.Count_Razlika_Nabava_OSNOVICA.ToString("####,##0.00")
            Me.lbl_Razlika_Nabava_PDV.Text = Current_Obj.Count_Razlika_Nabava_PDV.ToString("####,##0.00")
            Me.lbl_Razlika_Nabava_UKUPNO.Text = Current_Obj.Count_Razlika_Nabava_UKUPNO.ToString("####,##0.00")

            Me.lbl_Razlika_Zaduzenje_OSNOVICA.Text = Current_Obj.Count_Razlika_Zaduzenje_OSNOVICA.ToString("####,##0.00")
            Me.lbl_Razlika_Zaduzenje_PDV.Text = Current_Obj.Count_Razlika_Zaduzenje_PDV.ToString("####,##0.00")
            Me.lbl_Razlika_Zaduzenje_UKUPNO.Text = Current_Obj.Count_Razlika_Zaduzenje_UKUPNO.ToString("####,##0.00")

            'UKUPNE VRIJEDNOSTI INVENTURE - ZATECENO STANJE
            Me.lbl_Zateceno_POVRATNA_NAKNADA.Text = Current_Obj.Count_Zateceno_POVRATNA_NAKNADA.ToString("####,##0.00")
            Me.lbl_Zateceno_Nabava_OSNOVICA.Text = Current_Obj.Count_Zateceno_Nabava_OSNOVICA.ToString("####,##0.00")

            Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Text = Current_Obj.Count_Zateceno_Zaduzenje_OSNOVICA.ToString("####,##0.00")
            Me.lbl_Zateceno_Zaduzenje_PDV.Text = Current_Obj.Count_Zateceno_Zaduzenje_PDV.ToString("####,##0.00")
            Me.lbl_Zateceno_Zaduzenje_UKUPNO.Text = Current_Obj.Count_Zateceno_Zaduzenje_UKUPNO.ToString("####,##0.00")

        Catch ex As Exception
            mod_log_ErrorFileWrite("212344550056" & vbNewLine & ex.ToString)
            Me.lbl_Count_POVRATNA_NAKNADA.Text = "0,00"
            Me.lbl_Razlika_Nabava_OSNOVICA.Text = "0,00"
            Me.lbl_Razlika_Nabava_PDV.Text = "0,00"
            Me.lbl_Razlika_Nabava_UKUPNO.Text = "0,00"

            Me.lbl_Razlika_Zaduzenje_OSNOVICA.Text = "0,00"
            Me.lbl_Razlika_Zaduzenje_PDV.Text = "0,00"
            Me.lbl_Razlika_Zaduzenje_UKUPNO.Text = "0,00"

            Me.lbl_Zateceno_POVRATNA_NAKNADA.Text = "0,00"
            Me.lbl_Zateceno_Nabava_OSNOVICA.Text = "0,00"

            Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Text = "0,00"
            Me.lbl_Zateceno_Zaduzenje_PDV.Text = "0,00"
            Me.lbl_Zateceno_Zaduzenje_UKUPNO.Text = "0,00"
        End Try
    End Sub

    ''' <summary>
    ''' Builds the list of choices that the sort dialog can show. Indices 1 to 5 must match the
    ''' cases in Apply_GridListSort, or a chosen entry will not sort.
    ''' </summary>
    Public Function CreateSortByList() As DataTable
        Dim result = New DataTable

        result.Columns.Add("SortIndex", System.Type.GetType("System.Int32"))
        result.Columns.Add("SortByName", System.Type.GetType("System.String"))

        result.Rows.Add(1, str_SortBy_NAZIV_ARTIKLA)
        result.Rows.Add(2, str_SortBy_GRUPA_ARTIKLA)
        result.Rows.Add(3, str_SortBy_ZATECENO_STANJE)
        result.Rows.Add(4, str_SortBy_STANJE_U_KASI)
        result.Rows.Add(5, str_SortBy_RAZLICI_STANJA)

        Return result
    End Function

    ''' <summary>
    ''' For each index, this sets the column the DataView sorts by, which is ascending because no
    ''' direction is given. It stores the description on Current_Obj, where Redisplay_GridHeader
    ''' reads it, and shows the same text in lbl_sortBy. An index outside 1 to 5 leaves the sort,
    ''' the description and the label unchanged.
    ''' </summary>
    Public Sub Apply_GridListSort()
        Try
            Select Case Current_Obj.SortBy_Index
                Case 1
                    Current_Obj.Result_DView.Sort = "ar_naziv"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                    Me.lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                Case 2
                    Current_Obj.Result_DView.Sort = "ga_name"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA_ARTIKLA
                    Me.lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_GRUPA_ARTIKLA
                Case 3
                    Current_Obj.Result_DView.Sort = "is_kol_zatecena"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_ZATECENO_STANJE
                    Me.lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_ZATECENO_STANJE
                Case 4
                    Current_Obj.Result_DView.Sort = "is_kol_blagajna"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_STANJE_U_KASI
                    Me.lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_STANJE_U_KASI
                Case 5
                    Current_Obj.Result_DView.Sort = "is_kol_razlika"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_RAZLICI_STANJA
                    Me.lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_RAZLICI_STANJA
            End Select


            ' Re-sorting can move the active row out of sight, so the first scroll region scrolls
            ' it back into view. Nothing is scrolled when no row is active.
            If Me.UltraGrid_Main.ActiveRow IsNot Nothing Then
                Me.UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(Me.UltraGrid_Main.ActiveRow)
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("212344550006" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
