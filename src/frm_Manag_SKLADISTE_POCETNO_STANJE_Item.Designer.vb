<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Manag_SKLADISTE_POCETNO_STANJE_Item
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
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
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Manag_SKLADISTE_POCETNO_STANJE_Item))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_stat_04 = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel()
        Me.UltraButton_Redoslijed = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_KreiranjePocetnogStanja = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_total_za_prebacivanje = New System.Windows.Forms.Label()
        Me.lbl_stat_03 = New System.Windows.Forms.Label()
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel()
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lab_F_options = New System.Windows.Forms.Label()
        Me.lbl_stat_05 = New System.Windows.Forms.Label()
        Me.lbl_db_source = New System.Windows.Forms.Label()
        Me.lbl_db_destination = New System.Windows.Forms.Label()
        Me.lbl_total_greska = New System.Windows.Forms.Label()
        Me.lbl_stat_01 = New System.Windows.Forms.Label()
        Me.lbl_total_ukupno = New System.Windows.Forms.Label()
        Me.lbl_stat_02 = New System.Windows.Forms.Label()
        Me.Panel_Back = New System.Windows.Forms.Panel()
        Me.lbl_total_nr_nula = New System.Windows.Forms.Label()
        Me.lbl_stat_07 = New System.Windows.Forms.Label()
        Me.lbl_total_nr_greska = New System.Windows.Forms.Label()
        Me.lbl_stat_06 = New System.Windows.Forms.Label()
        Me.lbl_total_nr_prebacivanje = New System.Windows.Forms.Label()
        Me.lbl_stat_08 = New System.Windows.Forms.Label()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        Me.Panel_Buttons_UpDown.SuspendLayout()
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Back.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_description
        '
        Me.lbl_description.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_description.Location = New System.Drawing.Point(0, 45)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(1000, 22)
        Me.lbl_description.TabIndex = 1
        Me.lbl_description.Text = "x Blue POS nudi opciju kreiranja početne primke (tj. početnog stanja) iz odabrane" & _
            " arhivirane poslovne godine."
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat_04
        '
        Me.lbl_stat_04.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_04.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_04.Location = New System.Drawing.Point(2, 68)
        Me.lbl_stat_04.Name = "lbl_stat_04"
        Me.lbl_stat_04.Size = New System.Drawing.Size(315, 18)
        Me.lbl_stat_04.TabIndex = 2
        Me.lbl_stat_04.Tag = ""
        Me.lbl_stat_04.Text = "x Baza podataka sa koje je učitano stanje skladišta:"
        Me.lbl_stat_04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(0, 2)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(999, 42)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x PREBACIVANJE POČETNOG STANJA IZ ARHIVIRANE POSLOVNE GODINE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Redoslijed)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_KreiranjePocetnogStanja)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(6, 637)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(986, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 13
        '
        'UltraButton_Redoslijed
        '
        Me.UltraButton_Redoslijed.AcceptsFocus = False
        Me.UltraButton_Redoslijed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.Appearance = Appearance1
        Me.UltraButton_Redoslijed.Location = New System.Drawing.Point(432, 3)
        Me.UltraButton_Redoslijed.Name = "UltraButton_Redoslijed"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.PressedAppearance = Appearance2
        Me.UltraButton_Redoslijed.Size = New System.Drawing.Size(180, 72)
        Me.UltraButton_Redoslijed.TabIndex = 0
        Me.UltraButton_Redoslijed.Text = "x Redoslijed"
        Me.UltraButton_Redoslijed.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_KreiranjePocetnogStanja
        '
        Me.UltraButton_KreiranjePocetnogStanja.AcceptsFocus = False
        Me.UltraButton_KreiranjePocetnogStanja.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KreiranjePocetnogStanja.Appearance = Appearance3
        Me.UltraButton_KreiranjePocetnogStanja.Location = New System.Drawing.Point(618, 3)
        Me.UltraButton_KreiranjePocetnogStanja.Name = "UltraButton_KreiranjePocetnogStanja"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KreiranjePocetnogStanja.PressedAppearance = Appearance4
        Me.UltraButton_KreiranjePocetnogStanja.Size = New System.Drawing.Size(180, 72)
        Me.UltraButton_KreiranjePocetnogStanja.TabIndex = 1
        Me.UltraButton_KreiranjePocetnogStanja.Text = "x Kreiranje pocetnog stanja"
        Me.UltraButton_KreiranjePocetnogStanja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance5
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(804, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance6
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(180, 72)
        Me.UltraButton_Cancel.TabIndex = 2
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_total_za_prebacivanje
        '
        Me.lbl_total_za_prebacivanje.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_total_za_prebacivanje.AutoEllipsis = True
        Me.lbl_total_za_prebacivanje.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_total_za_prebacivanje.ForeColor = System.Drawing.Color.White
        Me.lbl_total_za_prebacivanje.Location = New System.Drawing.Point(699, 608)
        Me.lbl_total_za_prebacivanje.Name = "lbl_total_za_prebacivanje"
        Me.lbl_total_za_prebacivanje.Size = New System.Drawing.Size(222, 26)
        Me.lbl_total_za_prebacivanje.TabIndex = 11
        Me.lbl_total_za_prebacivanje.Text = "x123456"
        Me.lbl_total_za_prebacivanje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_03
        '
        Me.lbl_stat_03.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_03.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_03.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_03.Location = New System.Drawing.Point(699, 585)
        Me.lbl_stat_03.Name = "lbl_stat_03"
        Me.lbl_stat_03.Size = New System.Drawing.Size(222, 22)
        Me.lbl_stat_03.TabIndex = 10
        Me.lbl_stat_03.Text = "x Stanje po MPC koje se prebacuje:"
        Me.lbl_stat_03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Buttons_UpDown
        '
        Me.Panel_Buttons_UpDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_down)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_down)
        Me.Panel_Buttons_UpDown.Location = New System.Drawing.Point(920, 0)
        Me.Panel_Buttons_UpDown.Name = "Panel_Buttons_UpDown"
        Me.Panel_Buttons_UpDown.Size = New System.Drawing.Size(80, 442)
        Me.Panel_Buttons_UpDown.TabIndex = 1
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Gray
        Appearance7.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance7
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(3, 3)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_up.PressedAppearance = Appearance8
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(70, 88)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Gray
        Appearance9.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance9
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(3, 98)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance10
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(70, 88)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.ForeColor = System.Drawing.Color.Gray
        Appearance11.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance11
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(3, 288)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_down.PressedAppearance = Appearance12
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(70, 88)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.Gray
        Appearance13.Image = CType(resources.GetObject("Appearance26.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance13
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(3, 192)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance14
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(70, 88)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGrid_Main
        '
        Me.UltraGrid_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_Main.DisplayLayout.Appearance = Appearance15
        Me.UltraGrid_Main.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.CardAreaAppearance = Appearance16
        Me.UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance17
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance18
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.UltraGrid_Main.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Appearance19.BackColor = System.Drawing.Color.Black
        ScrollBarLook1.Appearance = Appearance19
        Me.UltraGrid_Main.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(916, 442)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.lab_F_options.TabIndex = 12
        Me.lab_F_options.Text = "xxx F8 - Brisi   (slovo) - Trazi    ENTER - Pregled podataka    ESC - Izlaz"
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat_05
        '
        Me.lbl_stat_05.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_05.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_05.Location = New System.Drawing.Point(473, 68)
        Me.lbl_stat_05.Name = "lbl_stat_05"
        Me.lbl_stat_05.Size = New System.Drawing.Size(315, 18)
        Me.lbl_stat_05.TabIndex = 4
        Me.lbl_stat_05.Tag = ""
        Me.lbl_stat_05.Text = "x Baza podataka na kojoj se kreira početna primka:"
        Me.lbl_stat_05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_db_source
        '
        Me.lbl_db_source.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_db_source.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_db_source.Location = New System.Drawing.Point(318, 68)
        Me.lbl_db_source.Name = "lbl_db_source"
        Me.lbl_db_source.Size = New System.Drawing.Size(154, 18)
        Me.lbl_db_source.TabIndex = 3
        Me.lbl_db_source.Tag = ""
        Me.lbl_db_source.Text = "x BluePOS_2021"
        Me.lbl_db_source.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_db_destination
        '
        Me.lbl_db_destination.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_db_destination.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_db_destination.Location = New System.Drawing.Point(789, 68)
        Me.lbl_db_destination.Name = "lbl_db_destination"
        Me.lbl_db_destination.Size = New System.Drawing.Size(154, 18)
        Me.lbl_db_destination.TabIndex = 5
        Me.lbl_db_destination.Tag = ""
        Me.lbl_db_destination.Text = "x BluePOS_2021"
        Me.lbl_db_destination.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_total_greska
        '
        Me.lbl_total_greska.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_total_greska.AutoEllipsis = True
        Me.lbl_total_greska.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_total_greska.ForeColor = System.Drawing.Color.White
        Me.lbl_total_greska.Location = New System.Drawing.Point(262, 608)
        Me.lbl_total_greska.Name = "lbl_total_greska"
        Me.lbl_total_greska.Size = New System.Drawing.Size(229, 22)
        Me.lbl_total_greska.TabIndex = 7
        Me.lbl_total_greska.Text = "x34.456.845,65"
        Me.lbl_total_greska.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_01
        '
        Me.lbl_stat_01.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_01.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_01.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_01.Location = New System.Drawing.Point(259, 585)
        Me.lbl_stat_01.Name = "lbl_stat_01"
        Me.lbl_stat_01.Size = New System.Drawing.Size(232, 22)
        Me.lbl_stat_01.TabIndex = 6
        Me.lbl_stat_01.Text = "x Greska:"
        Me.lbl_stat_01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_total_ukupno
        '
        Me.lbl_total_ukupno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_total_ukupno.AutoEllipsis = True
        Me.lbl_total_ukupno.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_total_ukupno.ForeColor = System.Drawing.Color.White
        Me.lbl_total_ukupno.Location = New System.Drawing.Point(492, 608)
        Me.lbl_total_ukupno.Name = "lbl_total_ukupno"
        Me.lbl_total_ukupno.Size = New System.Drawing.Size(206, 22)
        Me.lbl_total_ukupno.TabIndex = 9
        Me.lbl_total_ukupno.Text = "x34.456.845,65"
        Me.lbl_total_ukupno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_02
        '
        Me.lbl_stat_02.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_02.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_02.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_02.Location = New System.Drawing.Point(492, 585)
        Me.lbl_stat_02.Name = "lbl_stat_02"
        Me.lbl_stat_02.Size = New System.Drawing.Size(206, 22)
        Me.lbl_stat_02.TabIndex = 8
        Me.lbl_stat_02.Text = "x Ukupno stanje po MPC:"
        Me.lbl_stat_02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Back
        '
        Me.Panel_Back.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Back.Controls.Add(Me.UltraGrid_Main)
        Me.Panel_Back.Controls.Add(Me.Panel_Buttons_UpDown)
        Me.Panel_Back.Location = New System.Drawing.Point(0, 88)
        Me.Panel_Back.Name = "Panel_Back"
        Me.Panel_Back.Size = New System.Drawing.Size(1000, 448)
        Me.Panel_Back.TabIndex = 22
        '
        'lbl_total_nr_nula
        '
        Me.lbl_total_nr_nula.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_total_nr_nula.AutoEllipsis = True
        Me.lbl_total_nr_nula.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_total_nr_nula.ForeColor = System.Drawing.Color.White
        Me.lbl_total_nr_nula.Location = New System.Drawing.Point(492, 562)
        Me.lbl_total_nr_nula.Name = "lbl_total_nr_nula"
        Me.lbl_total_nr_nula.Size = New System.Drawing.Size(206, 22)
        Me.lbl_total_nr_nula.TabIndex = 26
        Me.lbl_total_nr_nula.Text = "x34.456.845,65"
        Me.lbl_total_nr_nula.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_07
        '
        Me.lbl_stat_07.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_07.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_07.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_07.Location = New System.Drawing.Point(492, 539)
        Me.lbl_stat_07.Name = "lbl_stat_07"
        Me.lbl_stat_07.Size = New System.Drawing.Size(206, 22)
        Me.lbl_stat_07.TabIndex = 25
        Me.lbl_stat_07.Text = "x Broj stavki sa količinom NULA:"
        Me.lbl_stat_07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_total_nr_greska
        '
        Me.lbl_total_nr_greska.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_total_nr_greska.AutoEllipsis = True
        Me.lbl_total_nr_greska.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_total_nr_greska.ForeColor = System.Drawing.Color.White
        Me.lbl_total_nr_greska.Location = New System.Drawing.Point(262, 562)
        Me.lbl_total_nr_greska.Name = "lbl_total_nr_greska"
        Me.lbl_total_nr_greska.Size = New System.Drawing.Size(229, 22)
        Me.lbl_total_nr_greska.TabIndex = 24
        Me.lbl_total_nr_greska.Text = "x34.456.845,65"
        Me.lbl_total_nr_greska.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_06
        '
        Me.lbl_stat_06.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_06.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_06.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_06.Location = New System.Drawing.Point(259, 539)
        Me.lbl_stat_06.Name = "lbl_stat_06"
        Me.lbl_stat_06.Size = New System.Drawing.Size(232, 22)
        Me.lbl_stat_06.TabIndex = 23
        Me.lbl_stat_06.Text = "x Broj grešaka:"
        Me.lbl_stat_06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_total_nr_prebacivanje
        '
        Me.lbl_total_nr_prebacivanje.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_total_nr_prebacivanje.AutoEllipsis = True
        Me.lbl_total_nr_prebacivanje.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_total_nr_prebacivanje.ForeColor = System.Drawing.Color.White
        Me.lbl_total_nr_prebacivanje.Location = New System.Drawing.Point(699, 562)
        Me.lbl_total_nr_prebacivanje.Name = "lbl_total_nr_prebacivanje"
        Me.lbl_total_nr_prebacivanje.Size = New System.Drawing.Size(222, 22)
        Me.lbl_total_nr_prebacivanje.TabIndex = 28
        Me.lbl_total_nr_prebacivanje.Text = "x123456"
        Me.lbl_total_nr_prebacivanje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_08
        '
        Me.lbl_stat_08.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_08.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_08.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_08.Location = New System.Drawing.Point(699, 539)
        Me.lbl_stat_08.Name = "lbl_stat_08"
        Me.lbl_stat_08.Size = New System.Drawing.Size(222, 22)
        Me.lbl_stat_08.TabIndex = 27
        Me.lbl_stat_08.Text = "x Broj stavki koje se prebacuju:"
        Me.lbl_stat_08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_Manag_SKLADISTE_POCETNO_STANJE_Item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.lbl_total_nr_nula)
        Me.Controls.Add(Me.lbl_stat_07)
        Me.Controls.Add(Me.lbl_total_nr_greska)
        Me.Controls.Add(Me.lbl_stat_06)
        Me.Controls.Add(Me.lbl_total_nr_prebacivanje)
        Me.Controls.Add(Me.lbl_stat_08)
        Me.Controls.Add(Me.Panel_Back)
        Me.Controls.Add(Me.lbl_total_ukupno)
        Me.Controls.Add(Me.lbl_stat_02)
        Me.Controls.Add(Me.lbl_total_greska)
        Me.Controls.Add(Me.lbl_stat_01)
        Me.Controls.Add(Me.lbl_db_destination)
        Me.Controls.Add(Me.lbl_db_source)
        Me.Controls.Add(Me.lbl_stat_05)
        Me.Controls.Add(Me.lbl_total_za_prebacivanje)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_stat_03)
        Me.Controls.Add(Me.lbl_stat_04)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.lab_F_options)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Manag_SKLADISTE_POCETNO_STANJE_Item"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Manag_SKLADISTE_POCETNO_STANJE_Item"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        Me.Panel_Buttons_UpDown.ResumeLayout(False)
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Back.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_04 As System.Windows.Forms.Label
    Private WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_KreiranjePocetnogStanja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_total_za_prebacivanje As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_03 As System.Windows.Forms.Label
    Friend WithEvents Panel_Buttons_UpDown As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_page_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_05 As System.Windows.Forms.Label
    Friend WithEvents lbl_db_source As System.Windows.Forms.Label
    Friend WithEvents lbl_db_destination As System.Windows.Forms.Label
    Friend WithEvents lbl_total_greska As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_01 As System.Windows.Forms.Label
    Friend WithEvents lbl_total_ukupno As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_02 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Redoslijed As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel_Back As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_total_nr_nula As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_07 As System.Windows.Forms.Label
    Friend WithEvents lbl_total_nr_greska As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_06 As System.Windows.Forms.Label
    Friend WithEvents lbl_total_nr_prebacivanje As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_08 As System.Windows.Forms.Label
End Class
