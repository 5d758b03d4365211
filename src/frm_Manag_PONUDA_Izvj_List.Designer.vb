<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Manag_PONUDA_Izvj_List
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Manag_PONUDA_Izvj_List))
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1a As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2a As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lbl_narucitelj_name = New System.Windows.Forms.Label
        Me.lbl_tvrtka_name = New System.Windows.Forms.Label
        Me.lbl_stat1_time = New System.Windows.Forms.Label
        Me.lbl_time_DA_NE = New System.Windows.Forms.Label
        Me.lbl_narucitelj_DA_NE = New System.Windows.Forms.Label
        Me.lbl_dateStartEnd = New System.Windows.Forms.Label
        Me.lbl_stat1_narucitelj = New System.Windows.Forms.Label
        Me.lbl_main = New System.Windows.Forms.Label
        Me.lbl_stat1_djelatnik = New System.Windows.Forms.Label
        Me.lbl_tvrtka_DA_NE = New System.Windows.Forms.Label
        Me.lbl_djelatnik_name = New System.Windows.Forms.Label
        Me.lbl_djelatnik_DA_NE = New System.Windows.Forms.Label
        Me.lbl_stat1_tvrtka = New System.Windows.Forms.Label
        Me.PanelMain = New System.Windows.Forms.Panel
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel
        Me.UltraButton_Status_All = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Status_Selected = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Detalji = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Ispis = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton
        Me.lab_F_options = New System.Windows.Forms.Label
        Me.lbl_TOTAL = New System.Windows.Forms.Label
        Me.lbl_Stat_1 = New System.Windows.Forms.Label
        Me.lbl_status_name = New System.Windows.Forms.Label
        Me.lbl_status_DA_NE = New System.Windows.Forms.Label
        Me.lbl_stat1_status = New System.Windows.Forms.Label
        Me.PanelMain.SuspendLayout()
        Me.Panel_Buttons_UpDown.SuspendLayout()
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_narucitelj_name
        '
        Me.lbl_narucitelj_name.AutoEllipsis = True
        Me.lbl_narucitelj_name.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_narucitelj_name.Location = New System.Drawing.Point(619, 102)
        Me.lbl_narucitelj_name.Name = "lbl_narucitelj_name"
        Me.lbl_narucitelj_name.Size = New System.Drawing.Size(207, 21)
        Me.lbl_narucitelj_name.TabIndex = 45
        Me.lbl_narucitelj_name.Text = "Text goes here"
        Me.lbl_narucitelj_name.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tvrtka_name
        '
        Me.lbl_tvrtka_name.AutoEllipsis = True
        Me.lbl_tvrtka_name.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tvrtka_name.Location = New System.Drawing.Point(425, 102)
        Me.lbl_tvrtka_name.Name = "lbl_tvrtka_name"
        Me.lbl_tvrtka_name.Size = New System.Drawing.Size(188, 21)
        Me.lbl_tvrtka_name.TabIndex = 42
        Me.lbl_tvrtka_name.Text = "Text goes here"
        Me.lbl_tvrtka_name.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_stat1_time
        '
        Me.lbl_stat1_time.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_time.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_time.Location = New System.Drawing.Point(23, 70)
        Me.lbl_stat1_time.Name = "lbl_stat1_time"
        Me.lbl_stat1_time.Size = New System.Drawing.Size(148, 31)
        Me.lbl_stat1_time.TabIndex = 34
        Me.lbl_stat1_time.Text = "x vremenski interval:"
        Me.lbl_stat1_time.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_time_DA_NE
        '
        Me.lbl_time_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_time_DA_NE.Location = New System.Drawing.Point(172, 69)
        Me.lbl_time_DA_NE.Name = "lbl_time_DA_NE"
        Me.lbl_time_DA_NE.Size = New System.Drawing.Size(44, 31)
        Me.lbl_time_DA_NE.TabIndex = 35
        Me.lbl_time_DA_NE.Text = "xDA"
        Me.lbl_time_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_narucitelj_DA_NE
        '
        Me.lbl_narucitelj_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_narucitelj_DA_NE.Location = New System.Drawing.Point(745, 69)
        Me.lbl_narucitelj_DA_NE.Name = "lbl_narucitelj_DA_NE"
        Me.lbl_narucitelj_DA_NE.Size = New System.Drawing.Size(44, 31)
        Me.lbl_narucitelj_DA_NE.TabIndex = 44
        Me.lbl_narucitelj_DA_NE.Text = "xDA"
        Me.lbl_narucitelj_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_dateStartEnd
        '
        Me.lbl_dateStartEnd.AutoEllipsis = True
        Me.lbl_dateStartEnd.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_dateStartEnd.ForeColor = System.Drawing.Color.White
        Me.lbl_dateStartEnd.Location = New System.Drawing.Point(23, 102)
        Me.lbl_dateStartEnd.Name = "lbl_dateStartEnd"
        Me.lbl_dateStartEnd.Size = New System.Drawing.Size(193, 21)
        Me.lbl_dateStartEnd.TabIndex = 36
        Me.lbl_dateStartEnd.Text = "x 25.12.2010 - 25.12.2010"
        Me.lbl_dateStartEnd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_stat1_narucitelj
        '
        Me.lbl_stat1_narucitelj.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_narucitelj.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_narucitelj.Location = New System.Drawing.Point(656, 70)
        Me.lbl_stat1_narucitelj.Name = "lbl_stat1_narucitelj"
        Me.lbl_stat1_narucitelj.Size = New System.Drawing.Size(88, 31)
        Me.lbl_stat1_narucitelj.TabIndex = 43
        Me.lbl_stat1_narucitelj.Text = "x Narucitelj:"
        Me.lbl_stat1_narucitelj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(0, 1)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(999, 68)
        Me.lbl_main.TabIndex = 33
        Me.lbl_main.Text = "x PONUDE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat1_djelatnik
        '
        Me.lbl_stat1_djelatnik.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_djelatnik.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_djelatnik.Location = New System.Drawing.Point(260, 70)
        Me.lbl_stat1_djelatnik.Name = "lbl_stat1_djelatnik"
        Me.lbl_stat1_djelatnik.Size = New System.Drawing.Size(89, 31)
        Me.lbl_stat1_djelatnik.TabIndex = 37
        Me.lbl_stat1_djelatnik.Text = "x Djelatnik:"
        Me.lbl_stat1_djelatnik.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_tvrtka_DA_NE
        '
        Me.lbl_tvrtka_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tvrtka_DA_NE.Location = New System.Drawing.Point(542, 69)
        Me.lbl_tvrtka_DA_NE.Name = "lbl_tvrtka_DA_NE"
        Me.lbl_tvrtka_DA_NE.Size = New System.Drawing.Size(44, 31)
        Me.lbl_tvrtka_DA_NE.TabIndex = 41
        Me.lbl_tvrtka_DA_NE.Text = "xDA"
        Me.lbl_tvrtka_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_djelatnik_name
        '
        Me.lbl_djelatnik_name.AutoEllipsis = True
        Me.lbl_djelatnik_name.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_djelatnik_name.Location = New System.Drawing.Point(235, 102)
        Me.lbl_djelatnik_name.Name = "lbl_djelatnik_name"
        Me.lbl_djelatnik_name.Size = New System.Drawing.Size(184, 21)
        Me.lbl_djelatnik_name.TabIndex = 39
        Me.lbl_djelatnik_name.Text = "x Pero Peric"
        Me.lbl_djelatnik_name.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_djelatnik_DA_NE
        '
        Me.lbl_djelatnik_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_djelatnik_DA_NE.Location = New System.Drawing.Point(350, 69)
        Me.lbl_djelatnik_DA_NE.Name = "lbl_djelatnik_DA_NE"
        Me.lbl_djelatnik_DA_NE.Size = New System.Drawing.Size(44, 31)
        Me.lbl_djelatnik_DA_NE.TabIndex = 38
        Me.lbl_djelatnik_DA_NE.Text = "xDA"
        Me.lbl_djelatnik_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_tvrtka
        '
        Me.lbl_stat1_tvrtka.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_tvrtka.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_tvrtka.Location = New System.Drawing.Point(444, 70)
        Me.lbl_stat1_tvrtka.Name = "lbl_stat1_tvrtka"
        Me.lbl_stat1_tvrtka.Size = New System.Drawing.Size(97, 31)
        Me.lbl_stat1_tvrtka.TabIndex = 40
        Me.lbl_stat1_tvrtka.Text = "x Tvrtka:"
        Me.lbl_stat1_tvrtka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelMain
        '
        Me.PanelMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain.Controls.Add(Me.Panel_Buttons_UpDown)
        Me.PanelMain.Controls.Add(Me.UltraGrid_Main)
        Me.PanelMain.Location = New System.Drawing.Point(1, 126)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(999, 468)
        Me.PanelMain.TabIndex = 46
        '
        'Panel_Buttons_UpDown
        '
        Me.Panel_Buttons_UpDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_down)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_down)
        Me.Panel_Buttons_UpDown.Location = New System.Drawing.Point(902, 0)
        Me.Panel_Buttons_UpDown.Name = "Panel_Buttons_UpDown"
        Me.Panel_Buttons_UpDown.Size = New System.Drawing.Size(96, 465)
        Me.Panel_Buttons_UpDown.TabIndex = 1
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = System.Drawing.Color.Gray
        Appearance17.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance17
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(3, 3)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_up.PressedAppearance = Appearance10
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(84, 98)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Gray
        Appearance9.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance9
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(3, 107)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance3
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(84, 98)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.Color.Gray
        Appearance4.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance4
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(3, 312)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_down.PressedAppearance = Appearance5
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(84, 98)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.ForeColor = System.Drawing.Color.Gray
        Appearance15.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance15
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(3, 209)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance16
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(84, 98)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGrid_Main
        '
        Me.UltraGrid_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_Main.DisplayLayout.Appearance = Appearance19
        Me.UltraGrid_Main.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.CardAreaAppearance = Appearance11
        Me.UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance22
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance1a.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance1a
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.UltraGrid_Main.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Appearance21.BackColor = System.Drawing.Color.Black
        ScrollBarLook1.Appearance = Appearance21
        Me.UltraGrid_Main.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(896, 465)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Status_All)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Status_Selected)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Detalji)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Ispis)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(10, 636)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(979, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 51
        '
        'UltraButton_Status_All
        '
        Me.UltraButton_Status_All.AcceptsFocus = False
        Me.UltraButton_Status_All.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Status_All.Appearance = Appearance2
        Me.UltraButton_Status_All.Location = New System.Drawing.Point(200, 3)
        Me.UltraButton_Status_All.Name = "UltraButton_Status_All"
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Status_All.PressedAppearance = Appearance1
        Me.UltraButton_Status_All.Size = New System.Drawing.Size(190, 72)
        Me.UltraButton_Status_All.TabIndex = 7
        Me.UltraButton_Status_All.Text = "x Status svih ponuda"
        Me.UltraButton_Status_All.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Status_Selected
        '
        Me.UltraButton_Status_Selected.AcceptsFocus = False
        Me.UltraButton_Status_Selected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Status_Selected.Appearance = Appearance20
        Me.UltraButton_Status_Selected.Location = New System.Drawing.Point(4, 3)
        Me.UltraButton_Status_Selected.Name = "UltraButton_Status_Selected"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Status_Selected.PressedAppearance = Appearance18
        Me.UltraButton_Status_Selected.Size = New System.Drawing.Size(190, 72)
        Me.UltraButton_Status_Selected.TabIndex = 6
        Me.UltraButton_Status_Selected.Text = "x Status odabrane ponude"
        Me.UltraButton_Status_Selected.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Detalji
        '
        Me.UltraButton_Detalji.AcceptsFocus = False
        Me.UltraButton_Detalji.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Detalji.Appearance = Appearance6
        Me.UltraButton_Detalji.Location = New System.Drawing.Point(396, 3)
        Me.UltraButton_Detalji.Name = "UltraButton_Detalji"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Detalji.PressedAppearance = Appearance8
        Me.UltraButton_Detalji.Size = New System.Drawing.Size(190, 72)
        Me.UltraButton_Detalji.TabIndex = 4
        Me.UltraButton_Detalji.Text = "x Detalji"
        Me.UltraButton_Detalji.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Ispis
        '
        Me.UltraButton_Ispis.AcceptsFocus = False
        Me.UltraButton_Ispis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Ispis.Appearance = Appearance7
        Me.UltraButton_Ispis.Location = New System.Drawing.Point(592, 3)
        Me.UltraButton_Ispis.Name = "UltraButton_Ispis"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Ispis.PressedAppearance = Appearance12
        Me.UltraButton_Ispis.Size = New System.Drawing.Size(190, 72)
        Me.UltraButton_Ispis.TabIndex = 4
        Me.UltraButton_Ispis.Text = "x Ispis"
        Me.UltraButton_Ispis.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance13
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(788, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance2a.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance2a
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(190, 72)
        Me.UltraButton_Cancel.TabIndex = 5
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options
        '
        Me.lab_F_options.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_F_options.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options.Location = New System.Drawing.Point(0, 692)
        Me.lab_F_options.Name = "lab_F_options"
        Me.lab_F_options.Size = New System.Drawing.Size(1000, 26)
        Me.lab_F_options.TabIndex = 49
        Me.lab_F_options.Text = "xxx F8 - Brisi   (slovo) - Trazi    ENTER - Pregled podataka    ESC - Izlaz" & _
            ""
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TOTAL
        '
        Me.lbl_TOTAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_TOTAL.AutoEllipsis = True
        Me.lbl_TOTAL.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_TOTAL.ForeColor = System.Drawing.Color.White
        Me.lbl_TOTAL.Location = New System.Drawing.Point(722, 597)
        Me.lbl_TOTAL.Name = "lbl_TOTAL"
        Me.lbl_TOTAL.Size = New System.Drawing.Size(266, 36)
        Me.lbl_TOTAL.TabIndex = 48
        Me.lbl_TOTAL.Text = "x34.456.845,65"
        Me.lbl_TOTAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_1
        '
        Me.lbl_Stat_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_1.Location = New System.Drawing.Point(531, 597)
        Me.lbl_Stat_1.Name = "lbl_Stat_1"
        Me.lbl_Stat_1.Size = New System.Drawing.Size(185, 36)
        Me.lbl_Stat_1.TabIndex = 47
        Me.lbl_Stat_1.Text = "x Ukupno:"
        Me.lbl_Stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_status_name
        '
        Me.lbl_status_name.AutoEllipsis = True
        Me.lbl_status_name.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_status_name.Location = New System.Drawing.Point(833, 102)
        Me.lbl_status_name.Name = "lbl_status_name"
        Me.lbl_status_name.Size = New System.Drawing.Size(180, 21)
        Me.lbl_status_name.TabIndex = 69
        Me.lbl_status_name.Text = "Text goes here"
        Me.lbl_status_name.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_status_DA_NE
        '
        Me.lbl_status_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_status_DA_NE.Location = New System.Drawing.Point(950, 69)
        Me.lbl_status_DA_NE.Name = "lbl_status_DA_NE"
        Me.lbl_status_DA_NE.Size = New System.Drawing.Size(44, 31)
        Me.lbl_status_DA_NE.TabIndex = 68
        Me.lbl_status_DA_NE.Text = "xDA"
        Me.lbl_status_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_status
        '
        Me.lbl_stat1_status.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_status.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_status.Location = New System.Drawing.Point(861, 70)
        Me.lbl_stat1_status.Name = "lbl_stat1_status"
        Me.lbl_stat1_status.Size = New System.Drawing.Size(88, 31)
        Me.lbl_stat1_status.TabIndex = 67
        Me.lbl_stat1_status.Text = "x Status:"
        Me.lbl_stat1_status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_Manag_PONUDA_Izvj_List
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.lbl_status_name)
        Me.Controls.Add(Me.lbl_status_DA_NE)
        Me.Controls.Add(Me.lbl_stat1_status)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.lab_F_options)
        Me.Controls.Add(Me.lbl_TOTAL)
        Me.Controls.Add(Me.lbl_Stat_1)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.lbl_narucitelj_name)
        Me.Controls.Add(Me.lbl_tvrtka_name)
        Me.Controls.Add(Me.lbl_stat1_time)
        Me.Controls.Add(Me.lbl_time_DA_NE)
        Me.Controls.Add(Me.lbl_narucitelj_DA_NE)
        Me.Controls.Add(Me.lbl_dateStartEnd)
        Me.Controls.Add(Me.lbl_stat1_narucitelj)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_stat1_djelatnik)
        Me.Controls.Add(Me.lbl_tvrtka_DA_NE)
        Me.Controls.Add(Me.lbl_djelatnik_name)
        Me.Controls.Add(Me.lbl_djelatnik_DA_NE)
        Me.Controls.Add(Me.lbl_stat1_tvrtka)
        Me.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Manag_PONUDA_Izvj_List"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Manag_PONUDA_Izvj_List"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelMain.ResumeLayout(False)
        Me.Panel_Buttons_UpDown.ResumeLayout(False)
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_narucitelj_name As System.Windows.Forms.Label
    Friend WithEvents lbl_tvrtka_name As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_time As System.Windows.Forms.Label
    Friend WithEvents lbl_time_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_narucitelj_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_dateStartEnd As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_narucitelj As System.Windows.Forms.Label
    Private WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_djelatnik As System.Windows.Forms.Label
    Friend WithEvents lbl_tvrtka_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_djelatnik_name As System.Windows.Forms.Label
    Friend WithEvents lbl_djelatnik_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_tvrtka As System.Windows.Forms.Label
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents Panel_Buttons_UpDown As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_page_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_Ispis As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
    Friend WithEvents lbl_TOTAL As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_1 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Detalji As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_status_name As System.Windows.Forms.Label
    Friend WithEvents lbl_status_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_status As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Status_All As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Status_Selected As Infragistics.Win.Misc.UltraButton
End Class
