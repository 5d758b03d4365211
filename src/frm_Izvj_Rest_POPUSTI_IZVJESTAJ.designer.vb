<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Izvj_Rest_POPUSTI_IZVJESTAJ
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
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Izvj_Rest_POPUSTI_IZVJESTAJ))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_Total_BEZ_POPUSTA_PovNak = New System.Windows.Forms.Label()
        Me.lbl_stat_01 = New System.Windows.Forms.Label()
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel()
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lbl_stat_02 = New System.Windows.Forms.Label()
        Me.lbl_Total_BEZ_POPUSTA_Ukupno = New System.Windows.Forms.Label()
        Me.lbl_Total_BEZ_POPUSTA_Osnovica = New System.Windows.Forms.Label()
        Me.lbl_period = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_Total_BEZ_POPUSTA_PDV = New System.Windows.Forms.Label()
        Me.lbl_stat_03 = New System.Windows.Forms.Label()
        Me.lbl_stat_04 = New System.Windows.Forms.Label()
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel()
        Me.UltraButton_Tisak = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options = New System.Windows.Forms.Label()
        Me.panel_grid = New System.Windows.Forms.Panel()
        Me.lbl_Total_SA_POPUSTOM_PovNak = New System.Windows.Forms.Label()
        Me.lbl_Total_SA_POPUSTOM_Ukupno = New System.Windows.Forms.Label()
        Me.lbl_Total_SA_POPUSTOM_Osnovica = New System.Windows.Forms.Label()
        Me.lbl_Total_SA_POPUSTOM_PDV = New System.Windows.Forms.Label()
        Me.lbl_Total_RAZLIKA_PovNak = New System.Windows.Forms.Label()
        Me.lbl_Total_RAZLIKA_Ukupno = New System.Windows.Forms.Label()
        Me.lbl_Total_RAZLIKA_Osnovica = New System.Windows.Forms.Label()
        Me.lbl_Total_RAZLIKA_PDV = New System.Windows.Forms.Label()
        Me.lbl_stat_05 = New System.Windows.Forms.Label()
        Me.lbl_stat_06 = New System.Windows.Forms.Label()
        Me.lbl_stat_07 = New System.Windows.Forms.Label()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.Panel_Buttons_UpDown.SuspendLayout()
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        Me.panel_grid.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Total_BEZ_POPUSTA_PovNak
        '
        Me.lbl_Total_BEZ_POPUSTA_PovNak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Total_BEZ_POPUSTA_PovNak.AutoEllipsis = True
        Me.lbl_Total_BEZ_POPUSTA_PovNak.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Total_BEZ_POPUSTA_PovNak.ForeColor = System.Drawing.Color.PaleGoldenrod
        Me.lbl_Total_BEZ_POPUSTA_PovNak.Location = New System.Drawing.Point(136, 455)
        Me.lbl_Total_BEZ_POPUSTA_PovNak.Name = "lbl_Total_BEZ_POPUSTA_PovNak"
        Me.lbl_Total_BEZ_POPUSTA_PovNak.Size = New System.Drawing.Size(170, 30)
        Me.lbl_Total_BEZ_POPUSTA_PovNak.TabIndex = 9
        Me.lbl_Total_BEZ_POPUSTA_PovNak.Text = "x 3.122.234,45"
        Me.lbl_Total_BEZ_POPUSTA_PovNak.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_01
        '
        Me.lbl_stat_01.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_01.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_01.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_01.Location = New System.Drawing.Point(136, 434)
        Me.lbl_stat_01.Name = "lbl_stat_01"
        Me.lbl_stat_01.Size = New System.Drawing.Size(170, 20)
        Me.lbl_stat_01.TabIndex = 4
        Me.lbl_stat_01.Text = "x Povratna naknada:"
        Me.lbl_stat_01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Buttons_UpDown
        '
        Me.Panel_Buttons_UpDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_down)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_down)
        Me.Panel_Buttons_UpDown.Location = New System.Drawing.Point(834, 3)
        Me.Panel_Buttons_UpDown.Name = "Panel_Buttons_UpDown"
        Me.Panel_Buttons_UpDown.Size = New System.Drawing.Size(95, 291)
        Me.Panel_Buttons_UpDown.TabIndex = 1
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.Gray
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance5
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(7, 6)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_up.PressedAppearance = Appearance6
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(84, 64)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Gray
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance7
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(7, 79)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance8
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(84, 64)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Gray
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance9
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(7, 227)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_down.PressedAppearance = Appearance10
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(84, 64)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.ForeColor = System.Drawing.Color.Gray
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance11
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(7, 153)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance36
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(84, 64)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGrid_Main
        '
        Me.UltraGrid_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_Main.DisplayLayout.Appearance = Appearance12
        Me.UltraGrid_Main.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.CardAreaAppearance = Appearance13
        Me.UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance14
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance15
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(0, 3)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(832, 291)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_stat_02
        '
        Me.lbl_stat_02.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_02.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_02.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_02.Location = New System.Drawing.Point(308, 434)
        Me.lbl_stat_02.Name = "lbl_stat_02"
        Me.lbl_stat_02.Size = New System.Drawing.Size(186, 20)
        Me.lbl_stat_02.TabIndex = 5
        Me.lbl_stat_02.Text = "x Osnovica:"
        Me.lbl_stat_02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Total_BEZ_POPUSTA_Ukupno
        '
        Me.lbl_Total_BEZ_POPUSTA_Ukupno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Total_BEZ_POPUSTA_Ukupno.AutoEllipsis = True
        Me.lbl_Total_BEZ_POPUSTA_Ukupno.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Total_BEZ_POPUSTA_Ukupno.ForeColor = System.Drawing.Color.PaleGoldenrod
        Me.lbl_Total_BEZ_POPUSTA_Ukupno.Location = New System.Drawing.Point(662, 455)
        Me.lbl_Total_BEZ_POPUSTA_Ukupno.Name = "lbl_Total_BEZ_POPUSTA_Ukupno"
        Me.lbl_Total_BEZ_POPUSTA_Ukupno.Size = New System.Drawing.Size(176, 30)
        Me.lbl_Total_BEZ_POPUSTA_Ukupno.TabIndex = 12
        Me.lbl_Total_BEZ_POPUSTA_Ukupno.Text = "x 23.122.234,45"
        Me.lbl_Total_BEZ_POPUSTA_Ukupno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Total_BEZ_POPUSTA_Osnovica
        '
        Me.lbl_Total_BEZ_POPUSTA_Osnovica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Total_BEZ_POPUSTA_Osnovica.AutoEllipsis = True
        Me.lbl_Total_BEZ_POPUSTA_Osnovica.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Total_BEZ_POPUSTA_Osnovica.ForeColor = System.Drawing.Color.PaleGoldenrod
        Me.lbl_Total_BEZ_POPUSTA_Osnovica.Location = New System.Drawing.Point(308, 455)
        Me.lbl_Total_BEZ_POPUSTA_Osnovica.Name = "lbl_Total_BEZ_POPUSTA_Osnovica"
        Me.lbl_Total_BEZ_POPUSTA_Osnovica.Size = New System.Drawing.Size(186, 30)
        Me.lbl_Total_BEZ_POPUSTA_Osnovica.TabIndex = 10
        Me.lbl_Total_BEZ_POPUSTA_Osnovica.Text = "x 23.122.234,45"
        Me.lbl_Total_BEZ_POPUSTA_Osnovica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_period
        '
        Me.lbl_period.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_period.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_period.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_period.Location = New System.Drawing.Point(9, 64)
        Me.lbl_period.Name = "lbl_period"
        Me.lbl_period.Size = New System.Drawing.Size(908, 30)
        Me.lbl_period.TabIndex = 1
        Me.lbl_period.Text = "x ZA PERIOD OD 25.04.2009 DO 15.06.2009"
        Me.lbl_period.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 32.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(10, 3)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(907, 60)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x FINANCIJSKI IZVJESTAJ POPUSTA"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Total_BEZ_POPUSTA_PDV
        '
        Me.lbl_Total_BEZ_POPUSTA_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Total_BEZ_POPUSTA_PDV.AutoEllipsis = True
        Me.lbl_Total_BEZ_POPUSTA_PDV.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Total_BEZ_POPUSTA_PDV.ForeColor = System.Drawing.Color.PaleGoldenrod
        Me.lbl_Total_BEZ_POPUSTA_PDV.Location = New System.Drawing.Point(495, 455)
        Me.lbl_Total_BEZ_POPUSTA_PDV.Name = "lbl_Total_BEZ_POPUSTA_PDV"
        Me.lbl_Total_BEZ_POPUSTA_PDV.Size = New System.Drawing.Size(166, 30)
        Me.lbl_Total_BEZ_POPUSTA_PDV.TabIndex = 11
        Me.lbl_Total_BEZ_POPUSTA_PDV.Text = "x 3.122.234,45"
        Me.lbl_Total_BEZ_POPUSTA_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_03
        '
        Me.lbl_stat_03.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_03.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_03.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_03.Location = New System.Drawing.Point(495, 434)
        Me.lbl_stat_03.Name = "lbl_stat_03"
        Me.lbl_stat_03.Size = New System.Drawing.Size(166, 20)
        Me.lbl_stat_03.TabIndex = 6
        Me.lbl_stat_03.Text = "x PDV:"
        Me.lbl_stat_03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_04
        '
        Me.lbl_stat_04.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_04.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_04.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_04.Location = New System.Drawing.Point(662, 434)
        Me.lbl_stat_04.Name = "lbl_stat_04"
        Me.lbl_stat_04.Size = New System.Drawing.Size(176, 20)
        Me.lbl_stat_04.TabIndex = 7
        Me.lbl_stat_04.Text = "x Ukupno:"
        Me.lbl_stat_04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Tisak)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(9, 554)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(914, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 24
        '
        'UltraButton_Tisak
        '
        Me.UltraButton_Tisak.AcceptsFocus = False
        Me.UltraButton_Tisak.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak.Appearance = Appearance3
        Me.UltraButton_Tisak.Location = New System.Drawing.Point(482, 3)
        Me.UltraButton_Tisak.Name = "UltraButton_Tisak"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak.PressedAppearance = Appearance4
        Me.UltraButton_Tisak.Size = New System.Drawing.Size(210, 72)
        Me.UltraButton_Tisak.TabIndex = 0
        Me.UltraButton_Tisak.Text = "x Tisak"
        Me.UltraButton_Tisak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance1
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(700, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance2
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(210, 72)
        Me.UltraButton_Cancel.TabIndex = 1
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options
        '
        Me.lab_F_options.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options.Location = New System.Drawing.Point(0, 610)
        Me.lab_F_options.Name = "lab_F_options"
        Me.lab_F_options.Size = New System.Drawing.Size(933, 26)
        Me.lab_F_options.TabIndex = 23
        Me.lab_F_options.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panel_grid
        '
        Me.panel_grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel_grid.Controls.Add(Me.Panel_Buttons_UpDown)
        Me.panel_grid.Controls.Add(Me.UltraGrid_Main)
        Me.panel_grid.Location = New System.Drawing.Point(0, 134)
        Me.panel_grid.Name = "panel_grid"
        Me.panel_grid.Size = New System.Drawing.Size(934, 297)
        Me.panel_grid.TabIndex = 3
        '
        'lbl_Total_SA_POPUSTOM_PovNak
        '
        Me.lbl_Total_SA_POPUSTOM_PovNak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Total_SA_POPUSTOM_PovNak.AutoEllipsis = True
        Me.lbl_Total_SA_POPUSTOM_PovNak.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Total_SA_POPUSTOM_PovNak.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Total_SA_POPUSTOM_PovNak.Location = New System.Drawing.Point(136, 486)
        Me.lbl_Total_SA_POPUSTOM_PovNak.Name = "lbl_Total_SA_POPUSTOM_PovNak"
        Me.lbl_Total_SA_POPUSTOM_PovNak.Size = New System.Drawing.Size(170, 30)
        Me.lbl_Total_SA_POPUSTOM_PovNak.TabIndex = 14
        Me.lbl_Total_SA_POPUSTOM_PovNak.Text = "x 3.122.234,45"
        Me.lbl_Total_SA_POPUSTOM_PovNak.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Total_SA_POPUSTOM_Ukupno
        '
        Me.lbl_Total_SA_POPUSTOM_Ukupno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Total_SA_POPUSTOM_Ukupno.AutoEllipsis = True
        Me.lbl_Total_SA_POPUSTOM_Ukupno.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Total_SA_POPUSTOM_Ukupno.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Total_SA_POPUSTOM_Ukupno.Location = New System.Drawing.Point(662, 486)
        Me.lbl_Total_SA_POPUSTOM_Ukupno.Name = "lbl_Total_SA_POPUSTOM_Ukupno"
        Me.lbl_Total_SA_POPUSTOM_Ukupno.Size = New System.Drawing.Size(176, 30)
        Me.lbl_Total_SA_POPUSTOM_Ukupno.TabIndex = 17
        Me.lbl_Total_SA_POPUSTOM_Ukupno.Text = "x 23.122.234,45"
        Me.lbl_Total_SA_POPUSTOM_Ukupno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Total_SA_POPUSTOM_Osnovica
        '
        Me.lbl_Total_SA_POPUSTOM_Osnovica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Total_SA_POPUSTOM_Osnovica.AutoEllipsis = True
        Me.lbl_Total_SA_POPUSTOM_Osnovica.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Total_SA_POPUSTOM_Osnovica.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Total_SA_POPUSTOM_Osnovica.Location = New System.Drawing.Point(308, 486)
        Me.lbl_Total_SA_POPUSTOM_Osnovica.Name = "lbl_Total_SA_POPUSTOM_Osnovica"
        Me.lbl_Total_SA_POPUSTOM_Osnovica.Size = New System.Drawing.Size(186, 30)
        Me.lbl_Total_SA_POPUSTOM_Osnovica.TabIndex = 15
        Me.lbl_Total_SA_POPUSTOM_Osnovica.Text = "x 23.122.234,45"
        Me.lbl_Total_SA_POPUSTOM_Osnovica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Total_SA_POPUSTOM_PDV
        '
        Me.lbl_Total_SA_POPUSTOM_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Total_SA_POPUSTOM_PDV.AutoEllipsis = True
        Me.lbl_Total_SA_POPUSTOM_PDV.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Total_SA_POPUSTOM_PDV.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Total_SA_POPUSTOM_PDV.Location = New System.Drawing.Point(495, 486)
        Me.lbl_Total_SA_POPUSTOM_PDV.Name = "lbl_Total_SA_POPUSTOM_PDV"
        Me.lbl_Total_SA_POPUSTOM_PDV.Size = New System.Drawing.Size(166, 30)
        Me.lbl_Total_SA_POPUSTOM_PDV.TabIndex = 16
        Me.lbl_Total_SA_POPUSTOM_PDV.Text = "x 3.122.234,45"
        Me.lbl_Total_SA_POPUSTOM_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Total_RAZLIKA_PovNak
        '
        Me.lbl_Total_RAZLIKA_PovNak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Total_RAZLIKA_PovNak.AutoEllipsis = True
        Me.lbl_Total_RAZLIKA_PovNak.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Total_RAZLIKA_PovNak.ForeColor = System.Drawing.Color.White
        Me.lbl_Total_RAZLIKA_PovNak.Location = New System.Drawing.Point(136, 517)
        Me.lbl_Total_RAZLIKA_PovNak.Name = "lbl_Total_RAZLIKA_PovNak"
        Me.lbl_Total_RAZLIKA_PovNak.Size = New System.Drawing.Size(170, 30)
        Me.lbl_Total_RAZLIKA_PovNak.TabIndex = 19
        Me.lbl_Total_RAZLIKA_PovNak.Text = "x 3.122.234,45"
        Me.lbl_Total_RAZLIKA_PovNak.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Total_RAZLIKA_Ukupno
        '
        Me.lbl_Total_RAZLIKA_Ukupno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Total_RAZLIKA_Ukupno.AutoEllipsis = True
        Me.lbl_Total_RAZLIKA_Ukupno.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Total_RAZLIKA_Ukupno.ForeColor = System.Drawing.Color.White
        Me.lbl_Total_RAZLIKA_Ukupno.Location = New System.Drawing.Point(662, 517)
        Me.lbl_Total_RAZLIKA_Ukupno.Name = "lbl_Total_RAZLIKA_Ukupno"
        Me.lbl_Total_RAZLIKA_Ukupno.Size = New System.Drawing.Size(176, 30)
        Me.lbl_Total_RAZLIKA_Ukupno.TabIndex = 22
        Me.lbl_Total_RAZLIKA_Ukupno.Text = "x 23.122.234,45"
        Me.lbl_Total_RAZLIKA_Ukupno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Total_RAZLIKA_Osnovica
        '
        Me.lbl_Total_RAZLIKA_Osnovica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Total_RAZLIKA_Osnovica.AutoEllipsis = True
        Me.lbl_Total_RAZLIKA_Osnovica.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Total_RAZLIKA_Osnovica.ForeColor = System.Drawing.Color.White
        Me.lbl_Total_RAZLIKA_Osnovica.Location = New System.Drawing.Point(308, 517)
        Me.lbl_Total_RAZLIKA_Osnovica.Name = "lbl_Total_RAZLIKA_Osnovica"
        Me.lbl_Total_RAZLIKA_Osnovica.Size = New System.Drawing.Size(186, 30)
        Me.lbl_Total_RAZLIKA_Osnovica.TabIndex = 20
        Me.lbl_Total_RAZLIKA_Osnovica.Text = "x 23.122.234,45"
        Me.lbl_Total_RAZLIKA_Osnovica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Total_RAZLIKA_PDV
        '
        Me.lbl_Total_RAZLIKA_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Total_RAZLIKA_PDV.AutoEllipsis = True
        Me.lbl_Total_RAZLIKA_PDV.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Total_RAZLIKA_PDV.ForeColor = System.Drawing.Color.White
        Me.lbl_Total_RAZLIKA_PDV.Location = New System.Drawing.Point(495, 517)
        Me.lbl_Total_RAZLIKA_PDV.Name = "lbl_Total_RAZLIKA_PDV"
        Me.lbl_Total_RAZLIKA_PDV.Size = New System.Drawing.Size(166, 30)
        Me.lbl_Total_RAZLIKA_PDV.TabIndex = 21
        Me.lbl_Total_RAZLIKA_PDV.Text = "x 3.122.234,45"
        Me.lbl_Total_RAZLIKA_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_05
        '
        Me.lbl_stat_05.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_05.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_05.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_05.Location = New System.Drawing.Point(8, 455)
        Me.lbl_stat_05.Name = "lbl_stat_05"
        Me.lbl_stat_05.Size = New System.Drawing.Size(127, 30)
        Me.lbl_stat_05.TabIndex = 8
        Me.lbl_stat_05.Text = "x Bez popusta:"
        Me.lbl_stat_05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_06
        '
        Me.lbl_stat_06.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_06.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_06.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_06.Location = New System.Drawing.Point(8, 486)
        Me.lbl_stat_06.Name = "lbl_stat_06"
        Me.lbl_stat_06.Size = New System.Drawing.Size(127, 30)
        Me.lbl_stat_06.TabIndex = 13
        Me.lbl_stat_06.Text = "x Sa popustom:"
        Me.lbl_stat_06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_07
        '
        Me.lbl_stat_07.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_07.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_07.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_07.Location = New System.Drawing.Point(8, 517)
        Me.lbl_stat_07.Name = "lbl_stat_07"
        Me.lbl_stat_07.Size = New System.Drawing.Size(127, 30)
        Me.lbl_stat_07.TabIndex = 18
        Me.lbl_stat_07.Text = "x Razlika:"
        Me.lbl_stat_07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_description
        '
        Me.lbl_description.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_description.Location = New System.Drawing.Point(9, 95)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(908, 40)
        Me.lbl_description.TabIndex = 2
        Me.lbl_description.Text = resources.GetString("lbl_description.Text")
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_Izvj_Rest_POPUSTI_IZVJESTAJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(934, 638)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_stat_07)
        Me.Controls.Add(Me.lbl_stat_06)
        Me.Controls.Add(Me.lbl_stat_05)
        Me.Controls.Add(Me.lbl_Total_RAZLIKA_PovNak)
        Me.Controls.Add(Me.lbl_Total_RAZLIKA_Ukupno)
        Me.Controls.Add(Me.lbl_Total_RAZLIKA_Osnovica)
        Me.Controls.Add(Me.lbl_Total_RAZLIKA_PDV)
        Me.Controls.Add(Me.lbl_Total_SA_POPUSTOM_PovNak)
        Me.Controls.Add(Me.lbl_Total_SA_POPUSTOM_Ukupno)
        Me.Controls.Add(Me.lbl_Total_SA_POPUSTOM_Osnovica)
        Me.Controls.Add(Me.lbl_Total_SA_POPUSTOM_PDV)
        Me.Controls.Add(Me.panel_grid)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.lab_F_options)
        Me.Controls.Add(Me.lbl_Total_BEZ_POPUSTA_PovNak)
        Me.Controls.Add(Me.lbl_stat_01)
        Me.Controls.Add(Me.lbl_stat_02)
        Me.Controls.Add(Me.lbl_Total_BEZ_POPUSTA_Ukupno)
        Me.Controls.Add(Me.lbl_Total_BEZ_POPUSTA_Osnovica)
        Me.Controls.Add(Me.lbl_period)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_Total_BEZ_POPUSTA_PDV)
        Me.Controls.Add(Me.lbl_stat_03)
        Me.Controls.Add(Me.lbl_stat_04)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Izvj_Rest_POPUSTI_IZVJESTAJ"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Izvj_Rest_POPUSTI_IZVJESTAJ"
        Me.Panel_Buttons_UpDown.ResumeLayout(False)
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        Me.panel_grid.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Total_BEZ_POPUSTA_PovNak As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_01 As System.Windows.Forms.Label
    Friend WithEvents Panel_Buttons_UpDown As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_page_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lbl_stat_02 As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_BEZ_POPUSTA_Ukupno As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_BEZ_POPUSTA_Osnovica As System.Windows.Forms.Label
    Friend WithEvents lbl_period As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_BEZ_POPUSTA_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_03 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_04 As System.Windows.Forms.Label
    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_Tisak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
    Friend WithEvents panel_grid As System.Windows.Forms.Panel
    Friend WithEvents lbl_Total_SA_POPUSTOM_PovNak As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_SA_POPUSTOM_Ukupno As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_SA_POPUSTOM_Osnovica As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_SA_POPUSTOM_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_RAZLIKA_PovNak As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_RAZLIKA_Ukupno As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_RAZLIKA_Osnovica As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_RAZLIKA_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_05 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_06 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_07 As System.Windows.Forms.Label
    Friend WithEvents lbl_description As System.Windows.Forms.Label
End Class
