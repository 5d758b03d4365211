<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Manag_PONUDA_Izvj_Artikli_Kolicine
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
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Manag_PONUDA_Izvj_Artikli_Kolicine))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_narucitelj_name = New System.Windows.Forms.Label()
        Me.lbl_tvrtka_name = New System.Windows.Forms.Label()
        Me.lbl_stat1_time = New System.Windows.Forms.Label()
        Me.lbl_time_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_narucitelj_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_dateStartEnd = New System.Windows.Forms.Label()
        Me.lbl_stat1_narucitelj = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_stat1_djelatnik = New System.Windows.Forms.Label()
        Me.lbl_tvrtka_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_djelatnik_name = New System.Windows.Forms.Label()
        Me.lbl_djelatnik_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat1_tvrtka = New System.Windows.Forms.Label()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel()
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel()
        Me.UltraButton_Ispis = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options = New System.Windows.Forms.Label()
        Me.lbl_TOTAL = New System.Windows.Forms.Label()
        Me.lbl_Stat_1 = New System.Windows.Forms.Label()
        Me.lbl_status_name = New System.Windows.Forms.Label()
        Me.lbl_status_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat1_status = New System.Windows.Forms.Label()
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
        Me.lbl_narucitelj_name.Location = New System.Drawing.Point(619, 103)
        Me.lbl_narucitelj_name.Name = "lbl_narucitelj_name"
        Me.lbl_narucitelj_name.Size = New System.Drawing.Size(207, 21)
        Me.lbl_narucitelj_name.TabIndex = 58
        Me.lbl_narucitelj_name.Text = "Text goes here"
        Me.lbl_narucitelj_name.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tvrtka_name
        '
        Me.lbl_tvrtka_name.AutoEllipsis = True
        Me.lbl_tvrtka_name.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tvrtka_name.Location = New System.Drawing.Point(425, 103)
        Me.lbl_tvrtka_name.Name = "lbl_tvrtka_name"
        Me.lbl_tvrtka_name.Size = New System.Drawing.Size(188, 21)
        Me.lbl_tvrtka_name.TabIndex = 55
        Me.lbl_tvrtka_name.Text = "Text goes here"
        Me.lbl_tvrtka_name.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_stat1_time
        '
        Me.lbl_stat1_time.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_time.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_time.Location = New System.Drawing.Point(23, 71)
        Me.lbl_stat1_time.Name = "lbl_stat1_time"
        Me.lbl_stat1_time.Size = New System.Drawing.Size(148, 31)
        Me.lbl_stat1_time.TabIndex = 47
        Me.lbl_stat1_time.Text = "x vremenski interval:"
        Me.lbl_stat1_time.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_time_DA_NE
        '
        Me.lbl_time_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_time_DA_NE.Location = New System.Drawing.Point(172, 70)
        Me.lbl_time_DA_NE.Name = "lbl_time_DA_NE"
        Me.lbl_time_DA_NE.Size = New System.Drawing.Size(44, 31)
        Me.lbl_time_DA_NE.TabIndex = 48
        Me.lbl_time_DA_NE.Text = "xDA"
        Me.lbl_time_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_narucitelj_DA_NE
        '
        Me.lbl_narucitelj_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_narucitelj_DA_NE.Location = New System.Drawing.Point(745, 70)
        Me.lbl_narucitelj_DA_NE.Name = "lbl_narucitelj_DA_NE"
        Me.lbl_narucitelj_DA_NE.Size = New System.Drawing.Size(44, 31)
        Me.lbl_narucitelj_DA_NE.TabIndex = 57
        Me.lbl_narucitelj_DA_NE.Text = "xDA"
        Me.lbl_narucitelj_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_dateStartEnd
        '
        Me.lbl_dateStartEnd.AutoEllipsis = True
        Me.lbl_dateStartEnd.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_dateStartEnd.ForeColor = System.Drawing.Color.White
        Me.lbl_dateStartEnd.Location = New System.Drawing.Point(23, 103)
        Me.lbl_dateStartEnd.Name = "lbl_dateStartEnd"
        Me.lbl_dateStartEnd.Size = New System.Drawing.Size(193, 21)
        Me.lbl_dateStartEnd.TabIndex = 49
        Me.lbl_dateStartEnd.Text = "x 25.12.2010 - 25.12.2010"
        Me.lbl_dateStartEnd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_stat1_narucitelj
        '
        Me.lbl_stat1_narucitelj.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_narucitelj.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_narucitelj.Location = New System.Drawing.Point(656, 71)
        Me.lbl_stat1_narucitelj.Name = "lbl_stat1_narucitelj"
        Me.lbl_stat1_narucitelj.Size = New System.Drawing.Size(88, 31)
        Me.lbl_stat1_narucitelj.TabIndex = 56
        Me.lbl_stat1_narucitelj.Text = "x Narucitelj:"
        Me.lbl_stat1_narucitelj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(0, 2)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(999, 68)
        Me.lbl_main.TabIndex = 46
        Me.lbl_main.Text = "x PONUDE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat1_djelatnik
        '
        Me.lbl_stat1_djelatnik.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_djelatnik.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_djelatnik.Location = New System.Drawing.Point(260, 71)
        Me.lbl_stat1_djelatnik.Name = "lbl_stat1_djelatnik"
        Me.lbl_stat1_djelatnik.Size = New System.Drawing.Size(89, 31)
        Me.lbl_stat1_djelatnik.TabIndex = 50
        Me.lbl_stat1_djelatnik.Text = "x Djelatnik:"
        Me.lbl_stat1_djelatnik.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_tvrtka_DA_NE
        '
        Me.lbl_tvrtka_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tvrtka_DA_NE.Location = New System.Drawing.Point(542, 70)
        Me.lbl_tvrtka_DA_NE.Name = "lbl_tvrtka_DA_NE"
        Me.lbl_tvrtka_DA_NE.Size = New System.Drawing.Size(44, 31)
        Me.lbl_tvrtka_DA_NE.TabIndex = 54
        Me.lbl_tvrtka_DA_NE.Text = "xDA"
        Me.lbl_tvrtka_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_djelatnik_name
        '
        Me.lbl_djelatnik_name.AutoEllipsis = True
        Me.lbl_djelatnik_name.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_djelatnik_name.Location = New System.Drawing.Point(235, 103)
        Me.lbl_djelatnik_name.Name = "lbl_djelatnik_name"
        Me.lbl_djelatnik_name.Size = New System.Drawing.Size(184, 21)
        Me.lbl_djelatnik_name.TabIndex = 52
        Me.lbl_djelatnik_name.Text = "x Pero Peric"
        Me.lbl_djelatnik_name.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_djelatnik_DA_NE
        '
        Me.lbl_djelatnik_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_djelatnik_DA_NE.Location = New System.Drawing.Point(350, 70)
        Me.lbl_djelatnik_DA_NE.Name = "lbl_djelatnik_DA_NE"
        Me.lbl_djelatnik_DA_NE.Size = New System.Drawing.Size(44, 31)
        Me.lbl_djelatnik_DA_NE.TabIndex = 51
        Me.lbl_djelatnik_DA_NE.Text = "xDA"
        Me.lbl_djelatnik_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_tvrtka
        '
        Me.lbl_stat1_tvrtka.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_tvrtka.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_tvrtka.Location = New System.Drawing.Point(444, 71)
        Me.lbl_stat1_tvrtka.Name = "lbl_stat1_tvrtka"
        Me.lbl_stat1_tvrtka.Size = New System.Drawing.Size(97, 31)
        Me.lbl_stat1_tvrtka.TabIndex = 53
        Me.lbl_stat1_tvrtka.Text = "x Tvrtka:"
        Me.lbl_stat1_tvrtka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelMain
        '
        Me.PanelMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelMain.Controls.Add(Me.Panel_Buttons_UpDown)
        Me.PanelMain.Controls.Add(Me.UltraGrid_Main)
        Me.PanelMain.Location = New System.Drawing.Point(1, 126)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(999, 468)
        Me.PanelMain.TabIndex = 59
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
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.ForeColor = System.Drawing.Color.Gray
        Appearance16.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance16
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(3, 3)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_up.PressedAppearance = Appearance2
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(84, 98)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.ForeColor = System.Drawing.Color.Gray
        Appearance20.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance20
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(3, 107)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance17
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(84, 98)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.ForeColor = System.Drawing.Color.Gray
        Appearance18.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        Appearance18.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance18
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(3, 312)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_down.PressedAppearance = Appearance19
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(84, 98)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.UltraButton_down.Location = New System.Drawing.Point(3, 209)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance1
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(84, 98)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGrid_Main
        '
        Me.UltraGrid_Main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_Main.DisplayLayout.Appearance = Appearance4
        Me.UltraGrid_Main.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.CardAreaAppearance = Appearance6
        Me.UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance5
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.[Default]
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance7
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.UltraGrid_Main.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Appearance9.BackColor = System.Drawing.Color.Black
        ScrollBarLook1.Appearance = Appearance9
        Me.UltraGrid_Main.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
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
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Ispis)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(10, 637)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(979, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 63
        '
        'UltraButton_Ispis
        '
        Me.UltraButton_Ispis.AcceptsFocus = False
        Me.UltraButton_Ispis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Ispis.Appearance = Appearance10
        Me.UltraButton_Ispis.Location = New System.Drawing.Point(511, 3)
        Me.UltraButton_Ispis.Name = "UltraButton_Ispis"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Ispis.PressedAppearance = Appearance14
        Me.UltraButton_Ispis.Size = New System.Drawing.Size(230, 72)
        Me.UltraButton_Ispis.TabIndex = 4
        Me.UltraButton_Ispis.Text = "x Ispis"
        Me.UltraButton_Ispis.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance8
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(749, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance3
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(230, 72)
        Me.UltraButton_Cancel.TabIndex = 5
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.lab_F_options.TabIndex = 62
        Me.lab_F_options.Text = "xxx F8 - Brisi   (slovo) - Trazi    ENTER - Pregled podataka    ESC - Izlaz"
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TOTAL
        '
        Me.lbl_TOTAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_TOTAL.AutoEllipsis = True
        Me.lbl_TOTAL.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_TOTAL.ForeColor = System.Drawing.Color.White
        Me.lbl_TOTAL.Location = New System.Drawing.Point(722, 598)
        Me.lbl_TOTAL.Name = "lbl_TOTAL"
        Me.lbl_TOTAL.Size = New System.Drawing.Size(266, 36)
        Me.lbl_TOTAL.TabIndex = 61
        Me.lbl_TOTAL.Text = "x34.456.845,65"
        Me.lbl_TOTAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_1
        '
        Me.lbl_Stat_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_1.Location = New System.Drawing.Point(531, 598)
        Me.lbl_Stat_1.Name = "lbl_Stat_1"
        Me.lbl_Stat_1.Size = New System.Drawing.Size(185, 36)
        Me.lbl_Stat_1.TabIndex = 60
        Me.lbl_Stat_1.Text = "x Ukupno:"
        Me.lbl_Stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_status_name
        '
        Me.lbl_status_name.AutoEllipsis = True
        Me.lbl_status_name.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_status_name.Location = New System.Drawing.Point(832, 103)
        Me.lbl_status_name.Name = "lbl_status_name"
        Me.lbl_status_name.Size = New System.Drawing.Size(180, 21)
        Me.lbl_status_name.TabIndex = 66
        Me.lbl_status_name.Text = "Text goes here"
        Me.lbl_status_name.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_status_DA_NE
        '
        Me.lbl_status_DA_NE.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_status_DA_NE.Location = New System.Drawing.Point(949, 70)
        Me.lbl_status_DA_NE.Name = "lbl_status_DA_NE"
        Me.lbl_status_DA_NE.Size = New System.Drawing.Size(44, 31)
        Me.lbl_status_DA_NE.TabIndex = 65
        Me.lbl_status_DA_NE.Text = "xDA"
        Me.lbl_status_DA_NE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_status
        '
        Me.lbl_stat1_status.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_status.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_status.Location = New System.Drawing.Point(860, 71)
        Me.lbl_stat1_status.Name = "lbl_stat1_status"
        Me.lbl_stat1_status.Size = New System.Drawing.Size(88, 31)
        Me.lbl_stat1_status.TabIndex = 64
        Me.lbl_stat1_status.Text = "x Status:"
        Me.lbl_stat1_status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_Manag_PONUDA_Izvj_Artikli_Kolicine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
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
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Manag_PONUDA_Izvj_Artikli_Kolicine"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Manag_PONUDA_Izvj_Artikli_Kolicine"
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
    Friend WithEvents lbl_status_name As System.Windows.Forms.Label
    Friend WithEvents lbl_status_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_status As System.Windows.Forms.Label
End Class
