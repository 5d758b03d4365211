<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Pregledi_RACUN_List_Special
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Pregledi_RACUN_List_Special))
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lbl_Stat3 = New System.Windows.Forms.Label()
        Me.lab_F_options = New System.Windows.Forms.Label()
        Me.lbl_TOTAL = New System.Windows.Forms.Label()
        Me.lbl_SortByDescription = New System.Windows.Forms.Label()
        Me.lbl_main_description = New System.Windows.Forms.Label()
        Me.lbl_narucitelj_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat1_narucitelj = New System.Windows.Forms.Label()
        Me.lbl_tvrtka_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat1_tvrtka = New System.Windows.Forms.Label()
        Me.lbl_nacin_placanja_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat1_nacin_placanja = New System.Windows.Forms.Label()
        Me.lbl_djelatnik_name = New System.Windows.Forms.Label()
        Me.lbl_djelatnik_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat1_djelatnik = New System.Windows.Forms.Label()
        Me.lbl_stat1_time = New System.Windows.Forms.Label()
        Me.lbl_dateStartEnd = New System.Windows.Forms.Label()
        Me.lbl_time_DA_NE = New System.Windows.Forms.Label()
        Me.GroupBox_QueryDetails = New System.Windows.Forms.GroupBox()
        Me.lbl_napojnica_name = New System.Windows.Forms.Label()
        Me.lbl_napojnica_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat1_napojnica = New System.Windows.Forms.Label()
        Me.lbl_grupa_name = New System.Windows.Forms.Label()
        Me.lbl_grupa_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat1_grupa = New System.Windows.Forms.Label()
        Me.lbl_popust_name = New System.Windows.Forms.Label()
        Me.lbl_popust_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat1_popust = New System.Windows.Forms.Label()
        Me.lbl_artikal_name = New System.Windows.Forms.Label()
        Me.lbl_artikal_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat1_artikal = New System.Windows.Forms.Label()
        Me.lbl_kasa_name = New System.Windows.Forms.Label()
        Me.lbl_kasa_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat1_kasa = New System.Windows.Forms.Label()
        Me.lbl_narucitelj_name = New System.Windows.Forms.Label()
        Me.lbl_nacin_placanja_name = New System.Windows.Forms.Label()
        Me.lbl_tvrtka_name = New System.Windows.Forms.Label()
        Me.UltraButton_Prikaz = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Redoslijed = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_TisakRacuna = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_PregledSadrzaja = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.PanelMain2 = New System.Windows.Forms.Panel()
        Me.PanelGrid = New System.Windows.Forms.Panel()
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel()
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel()
        Me.UltraButton_Search = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_fiskal_name = New System.Windows.Forms.Label()
        Me.lbl_fiskal_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat1_fiskal = New System.Windows.Forms.Label()
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_QueryDetails.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.PanelMain2.SuspendLayout()
        Me.PanelGrid.SuspendLayout()
        Me.Panel_Buttons_UpDown.SuspendLayout()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraGrid_Main
        '
        Me.UltraGrid_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_Main.DisplayLayout.Appearance = Appearance1
        Me.UltraGrid_Main.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.CardAreaAppearance = Appearance2
        Me.UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance3
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance4.BackGradientStyle = CType(7, Infragistics.Win.GradientStyle)
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance4
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.UltraGrid_Main.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Appearance5.BackColor = System.Drawing.Color.Black
        ScrollBarLook1.Appearance = Appearance5
        Me.UltraGrid_Main.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(896, 390)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_Stat3
        '
        Me.lbl_Stat3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat3.Location = New System.Drawing.Point(488, 396)
        Me.lbl_Stat3.Name = "lbl_Stat3"
        Me.lbl_Stat3.Size = New System.Drawing.Size(146, 39)
        Me.lbl_Stat3.TabIndex = 1
        Me.lbl_Stat3.Text = "x Ukupno:"
        Me.lbl_Stat3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_F_options
        '
        Me.lab_F_options.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_F_options.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options.Location = New System.Drawing.Point(0, 693)
        Me.lab_F_options.Name = "lab_F_options"
        Me.lab_F_options.Size = New System.Drawing.Size(1000, 26)
        Me.lab_F_options.TabIndex = 4
        Me.lab_F_options.Text = "xxx F8 - Brisi   (slovo) - Trazi    ENTER - Pregled podataka    ESC - Izlaz"
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TOTAL
        '
        Me.lbl_TOTAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_TOTAL.AutoEllipsis = True
        Me.lbl_TOTAL.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_TOTAL.ForeColor = System.Drawing.Color.White
        Me.lbl_TOTAL.Location = New System.Drawing.Point(640, 396)
        Me.lbl_TOTAL.Name = "lbl_TOTAL"
        Me.lbl_TOTAL.Size = New System.Drawing.Size(354, 39)
        Me.lbl_TOTAL.TabIndex = 2
        Me.lbl_TOTAL.Text = "x 234,45"
        Me.lbl_TOTAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SortByDescription
        '
        Me.lbl_SortByDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_SortByDescription.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_SortByDescription.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_SortByDescription.Location = New System.Drawing.Point(0, 53)
        Me.lbl_SortByDescription.Name = "lbl_SortByDescription"
        Me.lbl_SortByDescription.Size = New System.Drawing.Size(999, 20)
        Me.lbl_SortByDescription.TabIndex = 1
        Me.lbl_SortByDescription.Text = "x Slozeno prema: broju racuna"
        Me.lbl_SortByDescription.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_main_description
        '
        Me.lbl_main_description.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main_description.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main_description.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main_description.Location = New System.Drawing.Point(12, 2)
        Me.lbl_main_description.Name = "lbl_main_description"
        Me.lbl_main_description.Size = New System.Drawing.Size(976, 50)
        Me.lbl_main_description.TabIndex = 0
        Me.lbl_main_description.Text = "x MAIN DESCRIPTION"
        Me.lbl_main_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_narucitelj_DA_NE
        '
        Me.lbl_narucitelj_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_narucitelj_DA_NE.Location = New System.Drawing.Point(459, 45)
        Me.lbl_narucitelj_DA_NE.Name = "lbl_narucitelj_DA_NE"
        Me.lbl_narucitelj_DA_NE.Size = New System.Drawing.Size(44, 21)
        Me.lbl_narucitelj_DA_NE.TabIndex = 13
        Me.lbl_narucitelj_DA_NE.Text = "xDA"
        Me.lbl_narucitelj_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_narucitelj
        '
        Me.lbl_stat1_narucitelj.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_narucitelj.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_narucitelj.Location = New System.Drawing.Point(370, 45)
        Me.lbl_stat1_narucitelj.Name = "lbl_stat1_narucitelj"
        Me.lbl_stat1_narucitelj.Size = New System.Drawing.Size(88, 21)
        Me.lbl_stat1_narucitelj.TabIndex = 12
        Me.lbl_stat1_narucitelj.Text = "x Narucitelj:"
        Me.lbl_stat1_narucitelj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_tvrtka_DA_NE
        '
        Me.lbl_tvrtka_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tvrtka_DA_NE.Location = New System.Drawing.Point(459, 23)
        Me.lbl_tvrtka_DA_NE.Name = "lbl_tvrtka_DA_NE"
        Me.lbl_tvrtka_DA_NE.Size = New System.Drawing.Size(44, 21)
        Me.lbl_tvrtka_DA_NE.TabIndex = 10
        Me.lbl_tvrtka_DA_NE.Text = "xDA"
        Me.lbl_tvrtka_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_tvrtka
        '
        Me.lbl_stat1_tvrtka.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_tvrtka.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_tvrtka.Location = New System.Drawing.Point(370, 23)
        Me.lbl_stat1_tvrtka.Name = "lbl_stat1_tvrtka"
        Me.lbl_stat1_tvrtka.Size = New System.Drawing.Size(88, 21)
        Me.lbl_stat1_tvrtka.TabIndex = 9
        Me.lbl_stat1_tvrtka.Text = "x Tvrtka:"
        Me.lbl_stat1_tvrtka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nacin_placanja_DA_NE
        '
        Me.lbl_nacin_placanja_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nacin_placanja_DA_NE.Location = New System.Drawing.Point(104, 67)
        Me.lbl_nacin_placanja_DA_NE.Name = "lbl_nacin_placanja_DA_NE"
        Me.lbl_nacin_placanja_DA_NE.Size = New System.Drawing.Size(44, 21)
        Me.lbl_nacin_placanja_DA_NE.TabIndex = 7
        Me.lbl_nacin_placanja_DA_NE.Text = "xDA"
        Me.lbl_nacin_placanja_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_nacin_placanja
        '
        Me.lbl_stat1_nacin_placanja.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_nacin_placanja.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_nacin_placanja.Location = New System.Drawing.Point(19, 67)
        Me.lbl_stat1_nacin_placanja.Name = "lbl_stat1_nacin_placanja"
        Me.lbl_stat1_nacin_placanja.Size = New System.Drawing.Size(84, 21)
        Me.lbl_stat1_nacin_placanja.TabIndex = 6
        Me.lbl_stat1_nacin_placanja.Text = "x Placanje:"
        Me.lbl_stat1_nacin_placanja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_djelatnik_name
        '
        Me.lbl_djelatnik_name.AutoEllipsis = True
        Me.lbl_djelatnik_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_djelatnik_name.Location = New System.Drawing.Point(149, 45)
        Me.lbl_djelatnik_name.Name = "lbl_djelatnik_name"
        Me.lbl_djelatnik_name.Size = New System.Drawing.Size(220, 21)
        Me.lbl_djelatnik_name.TabIndex = 5
        Me.lbl_djelatnik_name.Text = "x Pero Peric"
        Me.lbl_djelatnik_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_djelatnik_DA_NE
        '
        Me.lbl_djelatnik_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_djelatnik_DA_NE.Location = New System.Drawing.Point(104, 45)
        Me.lbl_djelatnik_DA_NE.Name = "lbl_djelatnik_DA_NE"
        Me.lbl_djelatnik_DA_NE.Size = New System.Drawing.Size(44, 21)
        Me.lbl_djelatnik_DA_NE.TabIndex = 4
        Me.lbl_djelatnik_DA_NE.Text = "xDA"
        Me.lbl_djelatnik_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_djelatnik
        '
        Me.lbl_stat1_djelatnik.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_djelatnik.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_djelatnik.Location = New System.Drawing.Point(19, 45)
        Me.lbl_stat1_djelatnik.Name = "lbl_stat1_djelatnik"
        Me.lbl_stat1_djelatnik.Size = New System.Drawing.Size(84, 21)
        Me.lbl_stat1_djelatnik.TabIndex = 3
        Me.lbl_stat1_djelatnik.Text = "x Djelatnik:"
        Me.lbl_stat1_djelatnik.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_time
        '
        Me.lbl_stat1_time.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_time.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_time.Location = New System.Drawing.Point(19, 23)
        Me.lbl_stat1_time.Name = "lbl_stat1_time"
        Me.lbl_stat1_time.Size = New System.Drawing.Size(84, 21)
        Me.lbl_stat1_time.TabIndex = 0
        Me.lbl_stat1_time.Text = "x interval:"
        Me.lbl_stat1_time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_dateStartEnd
        '
        Me.lbl_dateStartEnd.AutoEllipsis = True
        Me.lbl_dateStartEnd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_dateStartEnd.ForeColor = System.Drawing.Color.White
        Me.lbl_dateStartEnd.Location = New System.Drawing.Point(149, 23)
        Me.lbl_dateStartEnd.Name = "lbl_dateStartEnd"
        Me.lbl_dateStartEnd.Size = New System.Drawing.Size(220, 21)
        Me.lbl_dateStartEnd.TabIndex = 2
        Me.lbl_dateStartEnd.Text = "x 25.12.2010 - 25.12.2010"
        Me.lbl_dateStartEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_time_DA_NE
        '
        Me.lbl_time_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_time_DA_NE.Location = New System.Drawing.Point(104, 23)
        Me.lbl_time_DA_NE.Name = "lbl_time_DA_NE"
        Me.lbl_time_DA_NE.Size = New System.Drawing.Size(44, 21)
        Me.lbl_time_DA_NE.TabIndex = 1
        Me.lbl_time_DA_NE.Text = "xDA"
        Me.lbl_time_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox_QueryDetails
        '
        Me.GroupBox_QueryDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_fiskal_name)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_fiskal_DA_NE)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_stat1_fiskal)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_napojnica_name)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_napojnica_DA_NE)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_stat1_napojnica)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_grupa_name)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_grupa_DA_NE)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_stat1_grupa)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_popust_name)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_popust_DA_NE)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_stat1_popust)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_artikal_name)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_artikal_DA_NE)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_stat1_artikal)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_kasa_name)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_kasa_DA_NE)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_stat1_kasa)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_narucitelj_name)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_nacin_placanja_name)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_tvrtka_name)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_stat1_time)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_time_DA_NE)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_narucitelj_DA_NE)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_dateStartEnd)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_stat1_narucitelj)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_stat1_djelatnik)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_tvrtka_DA_NE)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_djelatnik_DA_NE)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_stat1_tvrtka)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_djelatnik_name)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_stat1_nacin_placanja)
        Me.GroupBox_QueryDetails.Controls.Add(Me.lbl_nacin_placanja_DA_NE)
        Me.GroupBox_QueryDetails.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_QueryDetails.Location = New System.Drawing.Point(7, 76)
        Me.GroupBox_QueryDetails.Name = "GroupBox_QueryDetails"
        Me.GroupBox_QueryDetails.Size = New System.Drawing.Size(984, 113)
        Me.GroupBox_QueryDetails.TabIndex = 2
        Me.GroupBox_QueryDetails.TabStop = False
        Me.GroupBox_QueryDetails.Text = "x Detalji pretrage"
        '
        'lbl_napojnica_name
        '
        Me.lbl_napojnica_name.AutoEllipsis = True
        Me.lbl_napojnica_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_napojnica_name.Location = New System.Drawing.Point(504, 89)
        Me.lbl_napojnica_name.Name = "lbl_napojnica_name"
        Me.lbl_napojnica_name.Size = New System.Drawing.Size(214, 21)
        Me.lbl_napojnica_name.TabIndex = 29
        Me.lbl_napojnica_name.Text = "Text goes here"
        Me.lbl_napojnica_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_napojnica_DA_NE
        '
        Me.lbl_napojnica_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_napojnica_DA_NE.Location = New System.Drawing.Point(459, 89)
        Me.lbl_napojnica_DA_NE.Name = "lbl_napojnica_DA_NE"
        Me.lbl_napojnica_DA_NE.Size = New System.Drawing.Size(44, 21)
        Me.lbl_napojnica_DA_NE.TabIndex = 28
        Me.lbl_napojnica_DA_NE.Text = "xDA"
        Me.lbl_napojnica_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_napojnica
        '
        Me.lbl_stat1_napojnica.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_napojnica.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_napojnica.Location = New System.Drawing.Point(370, 89)
        Me.lbl_stat1_napojnica.Name = "lbl_stat1_napojnica"
        Me.lbl_stat1_napojnica.Size = New System.Drawing.Size(88, 21)
        Me.lbl_stat1_napojnica.TabIndex = 27
        Me.lbl_stat1_napojnica.Text = "xNapojnica:"
        Me.lbl_stat1_napojnica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_grupa_name
        '
        Me.lbl_grupa_name.AutoEllipsis = True
        Me.lbl_grupa_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_grupa_name.Location = New System.Drawing.Point(835, 45)
        Me.lbl_grupa_name.Name = "lbl_grupa_name"
        Me.lbl_grupa_name.Size = New System.Drawing.Size(141, 21)
        Me.lbl_grupa_name.TabIndex = 26
        Me.lbl_grupa_name.Text = "Text goes here"
        Me.lbl_grupa_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_grupa_DA_NE
        '
        Me.lbl_grupa_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_grupa_DA_NE.Location = New System.Drawing.Point(790, 45)
        Me.lbl_grupa_DA_NE.Name = "lbl_grupa_DA_NE"
        Me.lbl_grupa_DA_NE.Size = New System.Drawing.Size(44, 21)
        Me.lbl_grupa_DA_NE.TabIndex = 25
        Me.lbl_grupa_DA_NE.Text = "xDA"
        Me.lbl_grupa_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_grupa
        '
        Me.lbl_stat1_grupa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_grupa.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_grupa.Location = New System.Drawing.Point(719, 45)
        Me.lbl_stat1_grupa.Name = "lbl_stat1_grupa"
        Me.lbl_stat1_grupa.Size = New System.Drawing.Size(70, 21)
        Me.lbl_stat1_grupa.TabIndex = 24
        Me.lbl_stat1_grupa.Text = "x Grupa:"
        Me.lbl_stat1_grupa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_popust_name
        '
        Me.lbl_popust_name.AutoEllipsis = True
        Me.lbl_popust_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_popust_name.Location = New System.Drawing.Point(149, 89)
        Me.lbl_popust_name.Name = "lbl_popust_name"
        Me.lbl_popust_name.Size = New System.Drawing.Size(220, 21)
        Me.lbl_popust_name.TabIndex = 23
        Me.lbl_popust_name.Text = "Text goes here"
        Me.lbl_popust_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_popust_DA_NE
        '
        Me.lbl_popust_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_popust_DA_NE.Location = New System.Drawing.Point(104, 89)
        Me.lbl_popust_DA_NE.Name = "lbl_popust_DA_NE"
        Me.lbl_popust_DA_NE.Size = New System.Drawing.Size(44, 21)
        Me.lbl_popust_DA_NE.TabIndex = 22
        Me.lbl_popust_DA_NE.Text = "xDA"
        Me.lbl_popust_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_popust
        '
        Me.lbl_stat1_popust.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_popust.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_popust.Location = New System.Drawing.Point(19, 89)
        Me.lbl_stat1_popust.Name = "lbl_stat1_popust"
        Me.lbl_stat1_popust.Size = New System.Drawing.Size(84, 21)
        Me.lbl_stat1_popust.TabIndex = 21
        Me.lbl_stat1_popust.Text = "xPopust:"
        Me.lbl_stat1_popust.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_artikal_name
        '
        Me.lbl_artikal_name.AutoEllipsis = True
        Me.lbl_artikal_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_name.Location = New System.Drawing.Point(835, 23)
        Me.lbl_artikal_name.Name = "lbl_artikal_name"
        Me.lbl_artikal_name.Size = New System.Drawing.Size(141, 21)
        Me.lbl_artikal_name.TabIndex = 17
        Me.lbl_artikal_name.Text = "Text goes here"
        Me.lbl_artikal_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_artikal_DA_NE
        '
        Me.lbl_artikal_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_DA_NE.Location = New System.Drawing.Point(790, 23)
        Me.lbl_artikal_DA_NE.Name = "lbl_artikal_DA_NE"
        Me.lbl_artikal_DA_NE.Size = New System.Drawing.Size(44, 21)
        Me.lbl_artikal_DA_NE.TabIndex = 16
        Me.lbl_artikal_DA_NE.Text = "xDA"
        Me.lbl_artikal_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_artikal
        '
        Me.lbl_stat1_artikal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_artikal.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_artikal.Location = New System.Drawing.Point(719, 23)
        Me.lbl_stat1_artikal.Name = "lbl_stat1_artikal"
        Me.lbl_stat1_artikal.Size = New System.Drawing.Size(70, 21)
        Me.lbl_stat1_artikal.TabIndex = 15
        Me.lbl_stat1_artikal.Text = "x Artikal:"
        Me.lbl_stat1_artikal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_kasa_name
        '
        Me.lbl_kasa_name.AutoEllipsis = True
        Me.lbl_kasa_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kasa_name.Location = New System.Drawing.Point(504, 67)
        Me.lbl_kasa_name.Name = "lbl_kasa_name"
        Me.lbl_kasa_name.Size = New System.Drawing.Size(214, 21)
        Me.lbl_kasa_name.TabIndex = 20
        Me.lbl_kasa_name.Text = "Text goes here"
        Me.lbl_kasa_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_kasa_DA_NE
        '
        Me.lbl_kasa_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kasa_DA_NE.Location = New System.Drawing.Point(459, 67)
        Me.lbl_kasa_DA_NE.Name = "lbl_kasa_DA_NE"
        Me.lbl_kasa_DA_NE.Size = New System.Drawing.Size(44, 21)
        Me.lbl_kasa_DA_NE.TabIndex = 19
        Me.lbl_kasa_DA_NE.Text = "xDA"
        Me.lbl_kasa_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_kasa
        '
        Me.lbl_stat1_kasa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_kasa.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_kasa.Location = New System.Drawing.Point(370, 67)
        Me.lbl_stat1_kasa.Name = "lbl_stat1_kasa"
        Me.lbl_stat1_kasa.Size = New System.Drawing.Size(88, 21)
        Me.lbl_stat1_kasa.TabIndex = 18
        Me.lbl_stat1_kasa.Text = "xKasa:"
        Me.lbl_stat1_kasa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_narucitelj_name
        '
        Me.lbl_narucitelj_name.AutoEllipsis = True
        Me.lbl_narucitelj_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_narucitelj_name.Location = New System.Drawing.Point(504, 45)
        Me.lbl_narucitelj_name.Name = "lbl_narucitelj_name"
        Me.lbl_narucitelj_name.Size = New System.Drawing.Size(214, 21)
        Me.lbl_narucitelj_name.TabIndex = 14
        Me.lbl_narucitelj_name.Text = "Text goes here"
        Me.lbl_narucitelj_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nacin_placanja_name
        '
        Me.lbl_nacin_placanja_name.AutoEllipsis = True
        Me.lbl_nacin_placanja_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nacin_placanja_name.Location = New System.Drawing.Point(149, 67)
        Me.lbl_nacin_placanja_name.Name = "lbl_nacin_placanja_name"
        Me.lbl_nacin_placanja_name.Size = New System.Drawing.Size(220, 21)
        Me.lbl_nacin_placanja_name.TabIndex = 8
        Me.lbl_nacin_placanja_name.Text = "Text goes here"
        Me.lbl_nacin_placanja_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_tvrtka_name
        '
        Me.lbl_tvrtka_name.AutoEllipsis = True
        Me.lbl_tvrtka_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tvrtka_name.Location = New System.Drawing.Point(504, 23)
        Me.lbl_tvrtka_name.Name = "lbl_tvrtka_name"
        Me.lbl_tvrtka_name.Size = New System.Drawing.Size(214, 21)
        Me.lbl_tvrtka_name.TabIndex = 11
        Me.lbl_tvrtka_name.Text = "Text goes here"
        Me.lbl_tvrtka_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Prikaz
        '
        Me.UltraButton_Prikaz.AcceptsFocus = False
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Prikaz.Appearance = Appearance6
        Me.UltraButton_Prikaz.Location = New System.Drawing.Point(176, 3)
        Me.UltraButton_Prikaz.Name = "UltraButton_Prikaz"
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Prikaz.PressedAppearance = Appearance7
        Me.UltraButton_Prikaz.Size = New System.Drawing.Size(140, 72)
        Me.UltraButton_Prikaz.TabIndex = 1
        Me.UltraButton_Prikaz.Text = "x Prikaz"
        Me.UltraButton_Prikaz.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Redoslijed
        '
        Me.UltraButton_Redoslijed.AcceptsFocus = False
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.Appearance = Appearance8
        Me.UltraButton_Redoslijed.Location = New System.Drawing.Point(4, 3)
        Me.UltraButton_Redoslijed.Name = "UltraButton_Redoslijed"
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.PressedAppearance = Appearance9
        Me.UltraButton_Redoslijed.Size = New System.Drawing.Size(140, 72)
        Me.UltraButton_Redoslijed.TabIndex = 0
        Me.UltraButton_Redoslijed.Text = "x Redoslijed"
        Me.UltraButton_Redoslijed.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_TisakRacuna
        '
        Me.UltraButton_TisakRacuna.AcceptsFocus = False
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_TisakRacuna.Appearance = Appearance10
        Me.UltraButton_TisakRacuna.Location = New System.Drawing.Point(530, 3)
        Me.UltraButton_TisakRacuna.Name = "UltraButton_TisakRacuna"
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_TisakRacuna.PressedAppearance = Appearance11
        Me.UltraButton_TisakRacuna.Size = New System.Drawing.Size(140, 72)
        Me.UltraButton_TisakRacuna.TabIndex = 3
        Me.UltraButton_TisakRacuna.Text = "x Tisak racuna"
        Me.UltraButton_TisakRacuna.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_PregledSadrzaja
        '
        Me.UltraButton_PregledSadrzaja.AcceptsFocus = False
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PregledSadrzaja.Appearance = Appearance12
        Me.UltraButton_PregledSadrzaja.Location = New System.Drawing.Point(688, 3)
        Me.UltraButton_PregledSadrzaja.Name = "UltraButton_PregledSadrzaja"
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PregledSadrzaja.PressedAppearance = Appearance13
        Me.UltraButton_PregledSadrzaja.Size = New System.Drawing.Size(140, 72)
        Me.UltraButton_PregledSadrzaja.TabIndex = 4
        Me.UltraButton_PregledSadrzaja.Text = "x Pregled sadrzaja"
        Me.UltraButton_PregledSadrzaja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance14
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(842, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance15
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(140, 72)
        Me.UltraButton_Cancel.TabIndex = 5
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PanelMain
        '
        Me.PanelMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain.Controls.Add(Me.PanelMain2)
        Me.PanelMain.Location = New System.Drawing.Point(0, 195)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(999, 497)
        Me.PanelMain.TabIndex = 3
        '
        'PanelMain2
        '
        Me.PanelMain2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain2.Controls.Add(Me.PanelGrid)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat3)
        Me.PanelMain2.Controls.Add(Me.lbl_TOTAL)
        Me.PanelMain2.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain2.Name = "PanelMain2"
        Me.PanelMain2.Size = New System.Drawing.Size(999, 439)
        Me.PanelMain2.TabIndex = 0
        '
        'PanelGrid
        '
        Me.PanelGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelGrid.Controls.Add(Me.Panel_Buttons_UpDown)
        Me.PanelGrid.Controls.Add(Me.UltraGrid_Main)
        Me.PanelGrid.Location = New System.Drawing.Point(0, 0)
        Me.PanelGrid.Name = "PanelGrid"
        Me.PanelGrid.Size = New System.Drawing.Size(1000, 393)
        Me.PanelGrid.TabIndex = 0
        '
        'Panel_Buttons_UpDown
        '
        Me.Panel_Buttons_UpDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_down)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_down)
        Me.Panel_Buttons_UpDown.Location = New System.Drawing.Point(904, 0)
        Me.Panel_Buttons_UpDown.Name = "Panel_Buttons_UpDown"
        Me.Panel_Buttons_UpDown.Size = New System.Drawing.Size(94, 390)
        Me.Panel_Buttons_UpDown.TabIndex = 1
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.ForeColor = System.Drawing.Color.Gray
        Appearance16.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance16
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(1, 3)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_up.PressedAppearance = Appearance17
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(84, 74)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.ForeColor = System.Drawing.Color.Gray
        Appearance18.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance18.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance18
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(1, 235)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_down.PressedAppearance = Appearance19
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(84, 74)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.ForeColor = System.Drawing.Color.Gray
        Appearance20.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance20
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(1, 80)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance21
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(84, 74)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.ForeColor = System.Drawing.Color.Gray
        Appearance22.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance22
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(1, 158)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance23
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(84, 74)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Search)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Redoslijed)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_PregledSadrzaja)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_TisakRacuna)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Prikaz)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(9, 637)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(979, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 5
        '
        'UltraButton_Search
        '
        Me.UltraButton_Search.AcceptsFocus = False
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Search.Appearance = Appearance24
        Me.UltraButton_Search.Location = New System.Drawing.Point(351, 3)
        Me.UltraButton_Search.Name = "UltraButton_Search"
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Search.PressedAppearance = Appearance25
        Me.UltraButton_Search.Size = New System.Drawing.Size(150, 72)
        Me.UltraButton_Search.TabIndex = 2
        Me.UltraButton_Search.Text = "x Pretraga"
        Me.UltraButton_Search.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_fiskal_name
        '
        Me.lbl_fiskal_name.AutoEllipsis = True
        Me.lbl_fiskal_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_fiskal_name.Location = New System.Drawing.Point(835, 67)
        Me.lbl_fiskal_name.Name = "lbl_fiskal_name"
        Me.lbl_fiskal_name.Size = New System.Drawing.Size(141, 21)
        Me.lbl_fiskal_name.TabIndex = 32
        Me.lbl_fiskal_name.Text = "Text goes here"
        Me.lbl_fiskal_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_fiskal_DA_NE
        '
        Me.lbl_fiskal_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_fiskal_DA_NE.Location = New System.Drawing.Point(790, 67)
        Me.lbl_fiskal_DA_NE.Name = "lbl_fiskal_DA_NE"
        Me.lbl_fiskal_DA_NE.Size = New System.Drawing.Size(44, 21)
        Me.lbl_fiskal_DA_NE.TabIndex = 31
        Me.lbl_fiskal_DA_NE.Text = "xDA"
        Me.lbl_fiskal_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_fiskal
        '
        Me.lbl_stat1_fiskal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_fiskal.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_fiskal.Location = New System.Drawing.Point(719, 67)
        Me.lbl_stat1_fiskal.Name = "lbl_stat1_fiskal"
        Me.lbl_stat1_fiskal.Size = New System.Drawing.Size(70, 21)
        Me.lbl_stat1_fiskal.TabIndex = 30
        Me.lbl_stat1_fiskal.Text = "x Fiskal:"
        Me.lbl_stat1_fiskal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_Pregledi_RACUN_List_Special
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.GroupBox_QueryDetails)
        Me.Controls.Add(Me.lab_F_options)
        Me.Controls.Add(Me.lbl_SortByDescription)
        Me.Controls.Add(Me.lbl_main_description)
        Me.Controls.Add(Me.PanelMain)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Pregledi_RACUN_List_Special"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Pregledi_RACUN_List_Special"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_QueryDetails.ResumeLayout(False)
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain2.ResumeLayout(False)
        Me.PanelGrid.ResumeLayout(False)
        Me.Panel_Buttons_UpDown.ResumeLayout(False)
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Stat3 As System.Windows.Forms.Label
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
    Friend WithEvents lbl_TOTAL As System.Windows.Forms.Label
    Friend WithEvents lbl_SortByDescription As System.Windows.Forms.Label
    Private WithEvents lbl_main_description As System.Windows.Forms.Label
    Friend WithEvents lbl_narucitelj_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_narucitelj As System.Windows.Forms.Label
    Friend WithEvents lbl_tvrtka_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_tvrtka As System.Windows.Forms.Label
    Friend WithEvents lbl_nacin_placanja_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_nacin_placanja As System.Windows.Forms.Label
    Friend WithEvents lbl_djelatnik_name As System.Windows.Forms.Label
    Friend WithEvents lbl_djelatnik_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_djelatnik As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_time As System.Windows.Forms.Label
    Friend WithEvents lbl_dateStartEnd As System.Windows.Forms.Label
    Friend WithEvents lbl_time_DA_NE As System.Windows.Forms.Label
    Friend WithEvents GroupBox_QueryDetails As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_tvrtka_name As System.Windows.Forms.Label
    Friend WithEvents lbl_narucitelj_name As System.Windows.Forms.Label
    Friend WithEvents lbl_nacin_placanja_name As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Prikaz As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Redoslijed As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_TisakRacuna As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_PregledSadrzaja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents PanelMain2 As System.Windows.Forms.Panel
    Friend WithEvents PanelGrid As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_page_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lbl_kasa_name As System.Windows.Forms.Label
    Friend WithEvents lbl_kasa_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_kasa As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_name As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_artikal As System.Windows.Forms.Label
    Friend WithEvents Panel_Buttons_UpDown As System.Windows.Forms.Panel
    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_Search As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_popust_name As System.Windows.Forms.Label
    Friend WithEvents lbl_popust_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_popust As System.Windows.Forms.Label
    Friend WithEvents lbl_grupa_name As System.Windows.Forms.Label
    Friend WithEvents lbl_grupa_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_grupa As System.Windows.Forms.Label
    Friend WithEvents lbl_napojnica_name As System.Windows.Forms.Label
    Friend WithEvents lbl_napojnica_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_napojnica As System.Windows.Forms.Label
    Friend WithEvents lbl_fiskal_name As System.Windows.Forms.Label
    Friend WithEvents lbl_fiskal_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_fiskal As System.Windows.Forms.Label
End Class
