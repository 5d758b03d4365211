<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Skladiste_INVENTURA_List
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
        Dim UltraButton_page_up_Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Skladiste_INVENTURA_List))
        Dim UltraButton_page_up_Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_up_Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_up_Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_page_down_Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_page_down_Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_down_Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_down_Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_Cancel_Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_Cancel_Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_Tisak_Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_Tisak_Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_Ispravak_Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_Ispravak_Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_Detalji_Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraButton_Detalji_Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.PanelMain2 = New System.Windows.Forms.Panel()
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel()
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lbl_F_opt_2 = New System.Windows.Forms.Label()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Tisak = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Ispravak = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_F_opt_1 = New System.Windows.Forms.Label()
        Me.UltraButton_Detalji = New Infragistics.Win.Misc.UltraButton()
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel()
        Me.lbl_period = New System.Windows.Forms.Label()
        Me.gbox_razlika_total = New System.Windows.Forms.GroupBox()
        Me.lbl_Stat_11 = New System.Windows.Forms.Label()
        Me.lbl_Stat_33 = New System.Windows.Forms.Label()
        Me.lbl_Razlika_Nabava_OSNOVICA = New System.Windows.Forms.Label()
        Me.lbl_Stat_03 = New System.Windows.Forms.Label()
        Me.lbl_Stat_12 = New System.Windows.Forms.Label()
        Me.lbl_Razlika_Nabava_PDV = New System.Windows.Forms.Label()
        Me.lbl_Stat_32 = New System.Windows.Forms.Label()
        Me.lbl_Stat_07 = New System.Windows.Forms.Label()
        Me.lbl_Razlika_Zaduzenje_OSNOVICA = New System.Windows.Forms.Label()
        Me.lbl_Razlika_Nabava_UKUPNO = New System.Windows.Forms.Label()
        Me.lbl_Stat_04 = New System.Windows.Forms.Label()
        Me.lbl_Stat_14 = New System.Windows.Forms.Label()
        Me.lbl_Razlika_Zaduzenje_PDV = New System.Windows.Forms.Label()
        Me.lbl_Razlika_POVRATNA_NAKNADA = New System.Windows.Forms.Label()
        Me.lbl_Stat_08 = New System.Windows.Forms.Label()
        Me.lbl_Razlika_Zaduzenje_UKUPNO = New System.Windows.Forms.Label()
        Me.gbox_zateceno_total = New System.Windows.Forms.GroupBox()
        Me.lbl_Zateceno_Nabava_OSNOVICA = New System.Windows.Forms.Label()
        Me.lbl_Stat_01 = New System.Windows.Forms.Label()
        Me.lbl_Stat_31 = New System.Windows.Forms.Label()
        Me.lbl_Stat_30 = New System.Windows.Forms.Label()
        Me.lbl_Stat_10 = New System.Windows.Forms.Label()
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA = New System.Windows.Forms.Label()
        Me.lbl_Stat_02 = New System.Windows.Forms.Label()
        Me.lbl_Stat_13 = New System.Windows.Forms.Label()
        Me.lbl_Zateceno_Zaduzenje_PDV = New System.Windows.Forms.Label()
        Me.lbl_Zateceno_POVRATNA_NAKNADA = New System.Windows.Forms.Label()
        Me.lbl_Stat_06 = New System.Windows.Forms.Label()
        Me.lbl_Zateceno_Zaduzenje_UKUPNO = New System.Windows.Forms.Label()
        Me.PanelMain.SuspendLayout()
        Me.PanelMain2.SuspendLayout()
        Me.Panel_Buttons_UpDown.SuspendLayout()
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        Me.gbox_razlika_total.SuspendLayout()
        Me.gbox_zateceno_total.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 33.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(25, 3)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(948, 62)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x LISTA INVENTURA"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelMain
        '
        Me.PanelMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain.Controls.Add(Me.PanelMain2)
        Me.PanelMain.Location = New System.Drawing.Point(0, 96)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(1000, 405)
        Me.PanelMain.TabIndex = 1
        '
        'PanelMain2
        '
        Me.PanelMain2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain2.Controls.Add(Me.Panel_Buttons_UpDown)
        Me.PanelMain2.Controls.Add(Me.UltraGrid_Main)
        Me.PanelMain2.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain2.Name = "PanelMain2"
        Me.PanelMain2.Size = New System.Drawing.Size(1000, 386)
        Me.PanelMain2.TabIndex = 0
        '
        'Panel_Buttons_UpDown
        '
        Me.Panel_Buttons_UpDown.AccessibleDescription = " "
        Me.Panel_Buttons_UpDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_down)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_down)
        Me.Panel_Buttons_UpDown.Location = New System.Drawing.Point(926, 0)
        Me.Panel_Buttons_UpDown.Name = "Panel_Buttons_UpDown"
        Me.Panel_Buttons_UpDown.Size = New System.Drawing.Size(72, 383)
        Me.Panel_Buttons_UpDown.TabIndex = 1
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        UltraButton_page_up_Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        UltraButton_page_up_Appearance1.ForeColor = System.Drawing.Color.Gray
        UltraButton_page_up_Appearance1.Image = CType(resources.GetObject("Appearance28.Image"), Object)
        UltraButton_page_up_Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraButton_page_up_Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = UltraButton_page_up_Appearance1
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(1, 3)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        UltraButton_page_up_Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraButton_page_up.PressedAppearance = UltraButton_page_up_Appearance3
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(64, 90)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        UltraButton_up_Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        UltraButton_up_Appearance1.ForeColor = System.Drawing.Color.Gray
        UltraButton_up_Appearance1.Image = CType(resources.GetObject("Appearance35.Image"), Object)
        UltraButton_up_Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraButton_up_Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = UltraButton_up_Appearance1
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(1, 96)
        Me.UltraButton_up.Name = "UltraButton_up"
        UltraButton_up_Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraButton_up.PressedAppearance = UltraButton_up_Appearance3
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(64, 90)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        UltraButton_page_down_Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        UltraButton_page_down_Appearance1.ForeColor = System.Drawing.Color.Gray
        UltraButton_page_down_Appearance1.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        UltraButton_page_down_Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraButton_page_down_Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = UltraButton_page_down_Appearance1
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(1, 287)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        UltraButton_page_down_Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraButton_page_down.PressedAppearance = UltraButton_page_down_Appearance3
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(64, 90)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        UltraButton_down_Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        UltraButton_down_Appearance1.ForeColor = System.Drawing.Color.Gray
        UltraButton_down_Appearance1.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        UltraButton_down_Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraButton_down_Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = UltraButton_down_Appearance1
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(1, 191)
        Me.UltraButton_down.Name = "UltraButton_down"
        UltraButton_down_Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraButton_down.PressedAppearance = UltraButton_down_Appearance3
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(64, 90)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGrid_Main
        '
        Me.UltraGrid_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_Main.DisplayLayout.Appearance = Appearance6
        Me.UltraGrid_Main.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.[None]
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.CardAreaAppearance = Appearance1
        Me.UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance2
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance3
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[None]
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.[None]
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance4.BackColor = System.Drawing.Color.Black
        ScrollBarLook1.Appearance = Appearance4
        Me.UltraGrid_Main.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(920, 383)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_F_opt_2
        '
        Me.lbl_F_opt_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_opt_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_opt_2.Location = New System.Drawing.Point(0, 694)
        Me.lbl_F_opt_2.Name = "lbl_F_opt_2"
        Me.lbl_F_opt_2.Size = New System.Drawing.Size(998, 26)
        Me.lbl_F_opt_2.TabIndex = 2
        Me.lbl_F_opt_2.Text = "F7 - Ispis    ENTER - Detalji inventure    ESC - Izlaz"
        Me.lbl_F_opt_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        UltraButton_Cancel_Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        UltraButton_Cancel_Appearance1.FontData.BoldAsString = "True"
        UltraButton_Cancel_Appearance1.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        UltraButton_Cancel_Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraButton_Cancel_Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = UltraButton_Cancel_Appearance1
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(813, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        UltraButton_Cancel_Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraButton_Cancel.PressedAppearance = UltraButton_Cancel_Appearance3
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(160, 72)
        Me.UltraButton_Cancel.TabIndex = 6
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Tisak
        '
        Me.UltraButton_Tisak.AcceptsFocus = False
        UltraButton_Tisak_Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraButton_Tisak.Appearance = UltraButton_Tisak_Appearance1
        Me.UltraButton_Tisak.Location = New System.Drawing.Point(647, 3)
        Me.UltraButton_Tisak.Name = "UltraButton_Tisak"
        UltraButton_Tisak_Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraButton_Tisak.PressedAppearance = UltraButton_Tisak_Appearance3
        Me.UltraButton_Tisak.Size = New System.Drawing.Size(160, 72)
        Me.UltraButton_Tisak.TabIndex = 5
        Me.UltraButton_Tisak.Text = "x Tisak"
        Me.UltraButton_Tisak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Ispravak
        '
        Me.UltraButton_Ispravak.AcceptsFocus = False
        UltraButton_Ispravak_Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraButton_Ispravak.Appearance = UltraButton_Ispravak_Appearance1
        Me.UltraButton_Ispravak.Location = New System.Drawing.Point(315, 3)
        Me.UltraButton_Ispravak.Name = "UltraButton_Ispravak"
        UltraButton_Ispravak_Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraButton_Ispravak.PressedAppearance = UltraButton_Ispravak_Appearance3
        Me.UltraButton_Ispravak.Size = New System.Drawing.Size(160, 72)
        Me.UltraButton_Ispravak.TabIndex = 1
        Me.UltraButton_Ispravak.Text = "x Izmjena inventure"
        Me.UltraButton_Ispravak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_F_opt_1
        '
        Me.lbl_F_opt_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_opt_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_opt_1.Location = New System.Drawing.Point(0, 668)
        Me.lbl_F_opt_1.Name = "lbl_F_opt_1"
        Me.lbl_F_opt_1.Size = New System.Drawing.Size(998, 26)
        Me.lbl_F_opt_1.TabIndex = 3
        Me.lbl_F_opt_1.Text = "x F5 - Upis inventure    F6 - Izmjena inventure    F8 - Briši inventuru"
        Me.lbl_F_opt_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Detalji
        '
        Me.UltraButton_Detalji.AcceptsFocus = False
        UltraButton_Detalji_Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraButton_Detalji.Appearance = UltraButton_Detalji_Appearance1
        Me.UltraButton_Detalji.Location = New System.Drawing.Point(481, 3)
        Me.UltraButton_Detalji.Name = "UltraButton_Detalji"
        UltraButton_Detalji_Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraButton_Detalji.PressedAppearance = UltraButton_Detalji_Appearance3
        Me.UltraButton_Detalji.Size = New System.Drawing.Size(160, 72)
        Me.UltraButton_Detalji.TabIndex = 3
        Me.UltraButton_Detalji.Text = "x Detalji inventure"
        Me.UltraButton_Detalji.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Tisak)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Ispravak)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Detalji)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(9, 638)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(979, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 4
        '
        'lbl_period
        '
        Me.lbl_period.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_period.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_period.Location = New System.Drawing.Point(3, 66)
        Me.lbl_period.Name = "lbl_period"
        Me.lbl_period.Size = New System.Drawing.Size(995, 28)
        Me.lbl_period.TabIndex = 5
        Me.lbl_period.Text = "x Time period goes here"
        Me.lbl_period.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbox_razlika_total
        '
        Me.gbox_razlika_total.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_11)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_33)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_Nabava_OSNOVICA)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_03)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_12)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_Nabava_PDV)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_32)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_07)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_Zaduzenje_OSNOVICA)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_Nabava_UKUPNO)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_04)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_14)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_Zaduzenje_PDV)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_POVRATNA_NAKNADA)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_08)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_Zaduzenje_UKUPNO)
        Me.gbox_razlika_total.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbox_razlika_total.Location = New System.Drawing.Point(12, 562)
        Me.gbox_razlika_total.Name = "gbox_razlika_total"
        Me.gbox_razlika_total.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.gbox_razlika_total.Size = New System.Drawing.Size(976, 74)
        Me.gbox_razlika_total.TabIndex = 4
        Me.gbox_razlika_total.TabStop = False
        Me.gbox_razlika_total.Text = "x Ukupne vrijednosti inventurnih razlika:"
        '
        'lbl_Stat_11
        '
        Me.lbl_Stat_11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_11.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_11.Location = New System.Drawing.Point(739, 18)
        Me.lbl_Stat_11.Name = "lbl_Stat_11"
        Me.lbl_Stat_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_11.Size = New System.Drawing.Size(71, 24)
        Me.lbl_Stat_11.TabIndex = 37
        Me.lbl_Stat_11.Text = "x Ukupno:"
        Me.lbl_Stat_11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_33
        '
        Me.lbl_Stat_33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_33.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_33.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Stat_33.Location = New System.Drawing.Point(120, 43)
        Me.lbl_Stat_33.Name = "lbl_Stat_33"
        Me.lbl_Stat_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_33.Size = New System.Drawing.Size(199, 24)
        Me.lbl_Stat_33.TabIndex = 36
        Me.lbl_Stat_33.Text = "x UKUPNO ZADUZENJE"
        Me.lbl_Stat_33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Razlika_Nabava_OSNOVICA
        '
        Me.lbl_Razlika_Nabava_OSNOVICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_Nabava_OSNOVICA.AutoEllipsis = True
        Me.lbl_Razlika_Nabava_OSNOVICA.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_Nabava_OSNOVICA.Location = New System.Drawing.Point(407, 18)
        Me.lbl_Razlika_Nabava_OSNOVICA.Name = "lbl_Razlika_Nabava_OSNOVICA"
        Me.lbl_Razlika_Nabava_OSNOVICA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_Nabava_OSNOVICA.Size = New System.Drawing.Size(144, 24)
        Me.lbl_Razlika_Nabava_OSNOVICA.TabIndex = 38
        Me.lbl_Razlika_Nabava_OSNOVICA.Text = "35.512.234,56"
        Me.lbl_Razlika_Nabava_OSNOVICA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_03
        '
        Me.lbl_Stat_03.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_03.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_03.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_03.Location = New System.Drawing.Point(321, 18)
        Me.lbl_Stat_03.Name = "lbl_Stat_03"
        Me.lbl_Stat_03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_03.Size = New System.Drawing.Size(85, 24)
        Me.lbl_Stat_03.TabIndex = 35
        Me.lbl_Stat_03.Text = "x Osnovica:"
        Me.lbl_Stat_03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_12
        '
        Me.lbl_Stat_12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_12.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_12.Location = New System.Drawing.Point(739, 43)
        Me.lbl_Stat_12.Name = "lbl_Stat_12"
        Me.lbl_Stat_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_12.Size = New System.Drawing.Size(71, 24)
        Me.lbl_Stat_12.TabIndex = 4
        Me.lbl_Stat_12.Text = "x Ukupno:"
        Me.lbl_Stat_12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Razlika_Nabava_PDV
        '
        Me.lbl_Razlika_Nabava_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_Nabava_PDV.AutoEllipsis = True
        Me.lbl_Razlika_Nabava_PDV.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_Nabava_PDV.Location = New System.Drawing.Point(604, 18)
        Me.lbl_Razlika_Nabava_PDV.Name = "lbl_Razlika_Nabava_PDV"
        Me.lbl_Razlika_Nabava_PDV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_Nabava_PDV.Size = New System.Drawing.Size(134, 24)
        Me.lbl_Razlika_Nabava_PDV.TabIndex = 39
        Me.lbl_Razlika_Nabava_PDV.Text = "4.512.234,56"
        Me.lbl_Razlika_Nabava_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_32
        '
        Me.lbl_Stat_32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_32.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_32.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Stat_32.Location = New System.Drawing.Point(120, 18)
        Me.lbl_Stat_32.Name = "lbl_Stat_32"
        Me.lbl_Stat_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_32.Size = New System.Drawing.Size(199, 24)
        Me.lbl_Stat_32.TabIndex = 35
        Me.lbl_Stat_32.Text = "x UKUPNO NABAVA"
        Me.lbl_Stat_32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_07
        '
        Me.lbl_Stat_07.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_07.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_07.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_07.Location = New System.Drawing.Point(552, 18)
        Me.lbl_Stat_07.Name = "lbl_Stat_07"
        Me.lbl_Stat_07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_07.Size = New System.Drawing.Size(51, 24)
        Me.lbl_Stat_07.TabIndex = 36
        Me.lbl_Stat_07.Text = "x PDV:"
        Me.lbl_Stat_07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Razlika_Zaduzenje_OSNOVICA
        '
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.AutoEllipsis = True
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.Location = New System.Drawing.Point(407, 43)
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.Name = "lbl_Razlika_Zaduzenje_OSNOVICA"
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.Size = New System.Drawing.Size(144, 24)
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.TabIndex = 7
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.Text = "35.512.234,56"
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Razlika_Nabava_UKUPNO
        '
        Me.lbl_Razlika_Nabava_UKUPNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_Nabava_UKUPNO.AutoEllipsis = True
        Me.lbl_Razlika_Nabava_UKUPNO.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_Nabava_UKUPNO.Location = New System.Drawing.Point(811, 18)
        Me.lbl_Razlika_Nabava_UKUPNO.Name = "lbl_Razlika_Nabava_UKUPNO"
        Me.lbl_Razlika_Nabava_UKUPNO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_Nabava_UKUPNO.Size = New System.Drawing.Size(160, 24)
        Me.lbl_Razlika_Nabava_UKUPNO.TabIndex = 40
        Me.lbl_Razlika_Nabava_UKUPNO.Text = "34.542.234,56"
        Me.lbl_Razlika_Nabava_UKUPNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_04
        '
        Me.lbl_Stat_04.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_04.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_04.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_04.Location = New System.Drawing.Point(321, 43)
        Me.lbl_Stat_04.Name = "lbl_Stat_04"
        Me.lbl_Stat_04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_04.Size = New System.Drawing.Size(85, 24)
        Me.lbl_Stat_04.TabIndex = 2
        Me.lbl_Stat_04.Text = "x Osnovica:"
        Me.lbl_Stat_04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_14
        '
        Me.lbl_Stat_14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_14.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_14.Location = New System.Drawing.Point(7, 18)
        Me.lbl_Stat_14.Name = "lbl_Stat_14"
        Me.lbl_Stat_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_14.Size = New System.Drawing.Size(92, 24)
        Me.lbl_Stat_14.TabIndex = 1
        Me.lbl_Stat_14.Text = "x Uk.pov.nak.:"
        Me.lbl_Stat_14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Razlika_Zaduzenje_PDV
        '
        Me.lbl_Razlika_Zaduzenje_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_Zaduzenje_PDV.AutoEllipsis = True
        Me.lbl_Razlika_Zaduzenje_PDV.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_Zaduzenje_PDV.Location = New System.Drawing.Point(604, 43)
        Me.lbl_Razlika_Zaduzenje_PDV.Name = "lbl_Razlika_Zaduzenje_PDV"
        Me.lbl_Razlika_Zaduzenje_PDV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_Zaduzenje_PDV.Size = New System.Drawing.Size(134, 24)
        Me.lbl_Razlika_Zaduzenje_PDV.TabIndex = 8
        Me.lbl_Razlika_Zaduzenje_PDV.Text = "4.512.234,56"
        Me.lbl_Razlika_Zaduzenje_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Razlika_POVRATNA_NAKNADA
        '
        Me.lbl_Razlika_POVRATNA_NAKNADA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_POVRATNA_NAKNADA.AutoEllipsis = True
        Me.lbl_Razlika_POVRATNA_NAKNADA.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_POVRATNA_NAKNADA.Location = New System.Drawing.Point(6, 43)
        Me.lbl_Razlika_POVRATNA_NAKNADA.Name = "lbl_Razlika_POVRATNA_NAKNADA"
        Me.lbl_Razlika_POVRATNA_NAKNADA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_POVRATNA_NAKNADA.Size = New System.Drawing.Size(93, 24)
        Me.lbl_Razlika_POVRATNA_NAKNADA.TabIndex = 6
        Me.lbl_Razlika_POVRATNA_NAKNADA.Text = "512.234,56"
        Me.lbl_Razlika_POVRATNA_NAKNADA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_08
        '
        Me.lbl_Stat_08.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_08.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_08.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_08.Location = New System.Drawing.Point(552, 43)
        Me.lbl_Stat_08.Name = "lbl_Stat_08"
        Me.lbl_Stat_08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_08.Size = New System.Drawing.Size(51, 24)
        Me.lbl_Stat_08.TabIndex = 3
        Me.lbl_Stat_08.Text = "x PDV:"
        Me.lbl_Stat_08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Razlika_Zaduzenje_UKUPNO
        '
        Me.lbl_Razlika_Zaduzenje_UKUPNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_Zaduzenje_UKUPNO.AutoEllipsis = True
        Me.lbl_Razlika_Zaduzenje_UKUPNO.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_Zaduzenje_UKUPNO.Location = New System.Drawing.Point(811, 43)
        Me.lbl_Razlika_Zaduzenje_UKUPNO.Name = "lbl_Razlika_Zaduzenje_UKUPNO"
        Me.lbl_Razlika_Zaduzenje_UKUPNO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_Zaduzenje_UKUPNO.Size = New System.Drawing.Size(160, 24)
        Me.lbl_Razlika_Zaduzenje_UKUPNO.TabIndex = 9
        Me.lbl_Razlika_Zaduzenje_UKUPNO.Text = "34.542.234,56"
        Me.lbl_Razlika_Zaduzenje_UKUPNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbox_zateceno_total
        '
        Me.gbox_zateceno_total.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Zateceno_Nabava_OSNOVICA)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_01)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_31)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_30)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_10)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Zateceno_Zaduzenje_OSNOVICA)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_02)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_13)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Zateceno_Zaduzenje_PDV)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Zateceno_POVRATNA_NAKNADA)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_06)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Zateceno_Zaduzenje_UKUPNO)
        Me.gbox_zateceno_total.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbox_zateceno_total.Location = New System.Drawing.Point(12, 488)
        Me.gbox_zateceno_total.Name = "gbox_zateceno_total"
        Me.gbox_zateceno_total.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.gbox_zateceno_total.Size = New System.Drawing.Size(976, 74)
        Me.gbox_zateceno_total.TabIndex = 3
        Me.gbox_zateceno_total.TabStop = False
        Me.gbox_zateceno_total.Text = "x Ukupne zatecene vrijednosti:"
        '
        'lbl_Zateceno_Nabava_OSNOVICA
        '
        Me.lbl_Zateceno_Nabava_OSNOVICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Zateceno_Nabava_OSNOVICA.AutoEllipsis = True
        Me.lbl_Zateceno_Nabava_OSNOVICA.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Zateceno_Nabava_OSNOVICA.Location = New System.Drawing.Point(407, 18)
        Me.lbl_Zateceno_Nabava_OSNOVICA.Name = "lbl_Zateceno_Nabava_OSNOVICA"
        Me.lbl_Zateceno_Nabava_OSNOVICA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Zateceno_Nabava_OSNOVICA.Size = New System.Drawing.Size(144, 24)
        Me.lbl_Zateceno_Nabava_OSNOVICA.TabIndex = 32
        Me.lbl_Zateceno_Nabava_OSNOVICA.Text = "35.512.234,56"
        Me.lbl_Zateceno_Nabava_OSNOVICA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_01
        '
        Me.lbl_Stat_01.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_01.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_01.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_01.Location = New System.Drawing.Point(321, 18)
        Me.lbl_Stat_01.Name = "lbl_Stat_01"
        Me.lbl_Stat_01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_01.Size = New System.Drawing.Size(85, 24)
        Me.lbl_Stat_01.TabIndex = 29
        Me.lbl_Stat_01.Text = "x Osnovica:"
        Me.lbl_Stat_01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_31
        '
        Me.lbl_Stat_31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_31.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_31.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Stat_31.Location = New System.Drawing.Point(121, 43)
        Me.lbl_Stat_31.Name = "lbl_Stat_31"
        Me.lbl_Stat_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_31.Size = New System.Drawing.Size(199, 24)
        Me.lbl_Stat_31.TabIndex = 28
        Me.lbl_Stat_31.Text = "x UKUPNO ZADUZENJE"
        Me.lbl_Stat_31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_30
        '
        Me.lbl_Stat_30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_30.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_30.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Stat_30.Location = New System.Drawing.Point(121, 18)
        Me.lbl_Stat_30.Name = "lbl_Stat_30"
        Me.lbl_Stat_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_30.Size = New System.Drawing.Size(199, 24)
        Me.lbl_Stat_30.TabIndex = 27
        Me.lbl_Stat_30.Text = "x UKUPNO NABAVA"
        Me.lbl_Stat_30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_10
        '
        Me.lbl_Stat_10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_10.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_10.Location = New System.Drawing.Point(739, 43)
        Me.lbl_Stat_10.Name = "lbl_Stat_10"
        Me.lbl_Stat_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_10.Size = New System.Drawing.Size(71, 24)
        Me.lbl_Stat_10.TabIndex = 4
        Me.lbl_Stat_10.Text = "x Ukupno:"
        Me.lbl_Stat_10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Zateceno_Zaduzenje_OSNOVICA
        '
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.AutoEllipsis = True
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Location = New System.Drawing.Point(407, 43)
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Name = "lbl_Zateceno_Zaduzenje_OSNOVICA"
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Size = New System.Drawing.Size(144, 24)
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.TabIndex = 7
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Text = "35.512.234,56"
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_02
        '
        Me.lbl_Stat_02.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_02.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_02.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_02.Location = New System.Drawing.Point(321, 43)
        Me.lbl_Stat_02.Name = "lbl_Stat_02"
        Me.lbl_Stat_02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_02.Size = New System.Drawing.Size(85, 24)
        Me.lbl_Stat_02.TabIndex = 2
        Me.lbl_Stat_02.Text = "x Osnovica:"
        Me.lbl_Stat_02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_13
        '
        Me.lbl_Stat_13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_13.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_13.Location = New System.Drawing.Point(7, 18)
        Me.lbl_Stat_13.Name = "lbl_Stat_13"
        Me.lbl_Stat_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_13.Size = New System.Drawing.Size(92, 24)
        Me.lbl_Stat_13.TabIndex = 1
        Me.lbl_Stat_13.Text = "x Uk.pov.nak.:"
        Me.lbl_Stat_13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Zateceno_Zaduzenje_PDV
        '
        Me.lbl_Zateceno_Zaduzenje_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Zateceno_Zaduzenje_PDV.AutoEllipsis = True
        Me.lbl_Zateceno_Zaduzenje_PDV.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Zateceno_Zaduzenje_PDV.Location = New System.Drawing.Point(604, 43)
        Me.lbl_Zateceno_Zaduzenje_PDV.Name = "lbl_Zateceno_Zaduzenje_PDV"
        Me.lbl_Zateceno_Zaduzenje_PDV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Zateceno_Zaduzenje_PDV.Size = New System.Drawing.Size(134, 24)
        Me.lbl_Zateceno_Zaduzenje_PDV.TabIndex = 8
        Me.lbl_Zateceno_Zaduzenje_PDV.Text = "4.512.234,56"
        Me.lbl_Zateceno_Zaduzenje_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Zateceno_POVRATNA_NAKNADA
        '
        Me.lbl_Zateceno_POVRATNA_NAKNADA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Zateceno_POVRATNA_NAKNADA.AutoEllipsis = True
        Me.lbl_Zateceno_POVRATNA_NAKNADA.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_Zateceno_POVRATNA_NAKNADA.Location = New System.Drawing.Point(6, 43)
        Me.lbl_Zateceno_POVRATNA_NAKNADA.Name = "lbl_Zateceno_POVRATNA_NAKNADA"
        Me.lbl_Zateceno_POVRATNA_NAKNADA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Zateceno_POVRATNA_NAKNADA.Size = New System.Drawing.Size(93, 24)
        Me.lbl_Zateceno_POVRATNA_NAKNADA.TabIndex = 6
        Me.lbl_Zateceno_POVRATNA_NAKNADA.Text = "512.234,56"
        Me.lbl_Zateceno_POVRATNA_NAKNADA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_06
        '
        Me.lbl_Stat_06.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_06.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_06.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_06.Location = New System.Drawing.Point(552, 43)
        Me.lbl_Stat_06.Name = "lbl_Stat_06"
        Me.lbl_Stat_06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_06.Size = New System.Drawing.Size(51, 24)
        Me.lbl_Stat_06.TabIndex = 3
        Me.lbl_Stat_06.Text = "x PDV:"
        Me.lbl_Stat_06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Zateceno_Zaduzenje_UKUPNO
        '
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.AutoEllipsis = True
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.Location = New System.Drawing.Point(811, 43)
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.Name = "lbl_Zateceno_Zaduzenje_UKUPNO"
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.Size = New System.Drawing.Size(160, 24)
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.TabIndex = 9
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.Text = "34.542.234,56"
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_Skladiste_INVENTURA_List
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.gbox_zateceno_total)
        Me.Controls.Add(Me.gbox_razlika_total)
        Me.Controls.Add(Me.lbl_period)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_F_opt_1)
        Me.Controls.Add(Me.lbl_F_opt_2)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Skladiste_INVENTURA_List"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Skladiste_INVENTURA_List"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain2.ResumeLayout(False)
        Me.Panel_Buttons_UpDown.ResumeLayout(False)
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        Me.gbox_razlika_total.ResumeLayout(False)
        Me.gbox_zateceno_total.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents PanelMain2 As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_page_up As Infragistics.Win.Misc.UltraButton
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_F_opt_2 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Tisak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Ispravak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_F_opt_1 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Detalji As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel_Buttons_UpDown As System.Windows.Forms.Panel
    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
    Friend WithEvents lbl_period As System.Windows.Forms.Label
    Friend WithEvents gbox_razlika_total As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Stat_11 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_33 As System.Windows.Forms.Label
    Friend WithEvents lbl_Razlika_Nabava_OSNOVICA As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_03 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_12 As System.Windows.Forms.Label
    Friend WithEvents lbl_Razlika_Nabava_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_32 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_07 As System.Windows.Forms.Label
    Friend WithEvents lbl_Razlika_Zaduzenje_OSNOVICA As System.Windows.Forms.Label
    Friend WithEvents lbl_Razlika_Nabava_UKUPNO As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_04 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_14 As System.Windows.Forms.Label
    Friend WithEvents lbl_Razlika_Zaduzenje_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_Razlika_POVRATNA_NAKNADA As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_08 As System.Windows.Forms.Label
    Friend WithEvents lbl_Razlika_Zaduzenje_UKUPNO As System.Windows.Forms.Label
    Friend WithEvents gbox_zateceno_total As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Zateceno_Nabava_OSNOVICA As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_01 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_31 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_30 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_10 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zateceno_Zaduzenje_OSNOVICA As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_02 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_13 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zateceno_Zaduzenje_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_Zateceno_POVRATNA_NAKNADA As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_06 As System.Windows.Forms.Label
    Friend WithEvents lbl_Zateceno_Zaduzenje_UKUPNO As System.Windows.Forms.Label

End Class
