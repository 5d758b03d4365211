<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Custom_CALVATEC_Primka_Item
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
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Custom_CALVATEC_Primka_Item))
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lbl_status = New System.Windows.Forms.Label
        Me.lbl_Stat_28 = New System.Windows.Forms.Label
        Me.lbl_ZPC_dokument = New System.Windows.Forms.Label
        Me.lbl_Stat_26 = New System.Windows.Forms.Label
        Me.lbl_storno_sys_broj = New System.Windows.Forms.Label
        Me.lbl_storno_sign = New System.Windows.Forms.Label
        Me.lbl_storno_broj = New System.Windows.Forms.Label
        Me.lbl_Stat_20 = New System.Windows.Forms.Label
        Me.lbl_Stat_21 = New System.Windows.Forms.Label
        Me.lbl_Stat_22 = New System.Windows.Forms.Label
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel
        Me.UltraButton_Tisak_A4 = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Redoslijed = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Excel = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton
        Me.lbl_Stat_17 = New System.Windows.Forms.Label
        Me.lbl_netto = New System.Windows.Forms.Label
        Me.lbl_sys_broj = New System.Windows.Forms.Label
        Me.lbl_Stat_10 = New System.Windows.Forms.Label
        Me.lbl_datumDospijeca = New System.Windows.Forms.Label
        Me.lbl_Stat_9 = New System.Windows.Forms.Label
        Me.lbl_dobavljac_id = New System.Windows.Forms.Label
        Me.lbl_datum = New System.Windows.Forms.Label
        Me.lbl_Stat_6 = New System.Windows.Forms.Label
        Me.lbl_Stat_3 = New System.Windows.Forms.Label
        Me.lbl_Stat_5 = New System.Windows.Forms.Label
        Me.lbl_pdv = New System.Windows.Forms.Label
        Me.lbl_Stat_1 = New System.Windows.Forms.Label
        Me.lbl_broj = New System.Windows.Forms.Label
        Me.lbl_ukupno = New System.Windows.Forms.Label
        Me.lbl_Stat_2 = New System.Windows.Forms.Label
        Me.lbl_dobavljac = New System.Windows.Forms.Label
        Me.lbl_main = New System.Windows.Forms.Label
        Me.lbl_Stat_4 = New System.Windows.Forms.Label
        Me.lbl_napomena = New System.Windows.Forms.Label
        Me.lbl_datumKnjizenja = New System.Windows.Forms.Label
        Me.lbl_Stat_7 = New System.Windows.Forms.Label
        Me.PanelMain = New System.Windows.Forms.Panel
        Me.PanelMain2 = New System.Windows.Forms.Panel
        Me.lbl_Stat_27 = New System.Windows.Forms.Label
        Me.lbl_Count_Pov_Naknada = New System.Windows.Forms.Label
        Me.lbl_count_zaduzenje_MPC = New System.Windows.Forms.Label
        Me.lbl_Stat_25 = New System.Windows.Forms.Label
        Me.lbl_Stat_24 = New System.Windows.Forms.Label
        Me.lbl_count_zaduzenje_PDV = New System.Windows.Forms.Label
        Me.lbl_Stat_23 = New System.Windows.Forms.Label
        Me.lbl_count_zaduzenje_VPC = New System.Windows.Forms.Label
        Me.Panel_GridMain = New System.Windows.Forms.Panel
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.lbl_Count_TOTAL = New System.Windows.Forms.Label
        Me.lbl_Stat_8 = New System.Windows.Forms.Label
        Me.lbl_Stat_13 = New System.Windows.Forms.Label
        Me.lbl_Count_PDV = New System.Windows.Forms.Label
        Me.lbl_Stat_12 = New System.Windows.Forms.Label
        Me.lbl_Count_Offset_TOTAL = New System.Windows.Forms.Label
        Me.lbl_Count_NETTO = New System.Windows.Forms.Label
        Me.lbl_Count_Offset_PDV = New System.Windows.Forms.Label
        Me.lbl_Count_Offset_NETTO = New System.Windows.Forms.Label
        Me.Panel_Bottom_Buttons.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.PanelMain2.SuspendLayout()
        Me.Panel_GridMain.SuspendLayout()
        Me.Panel_Buttons_UpDown.SuspendLayout()
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_status
        '
        Me.lbl_status.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_status.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_status.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_status.Location = New System.Drawing.Point(894, 189)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(38, 20)
        Me.lbl_status.TabIndex = 75
        Me.lbl_status.Text = "x DA"
        Me.lbl_status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_28
        '
        Me.lbl_Stat_28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_28.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_28.Location = New System.Drawing.Point(819, 189)
        Me.lbl_Stat_28.Name = "lbl_Stat_28"
        Me.lbl_Stat_28.Size = New System.Drawing.Size(74, 20)
        Me.lbl_Stat_28.TabIndex = 74
        Me.lbl_Stat_28.Text = "x Status:"
        Me.lbl_Stat_28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ZPC_dokument
        '
        Me.lbl_ZPC_dokument.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_ZPC_dokument.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_ZPC_dokument.Location = New System.Drawing.Point(755, 163)
        Me.lbl_ZPC_dokument.Name = "lbl_ZPC_dokument"
        Me.lbl_ZPC_dokument.Size = New System.Drawing.Size(140, 20)
        Me.lbl_ZPC_dokument.TabIndex = 73
        Me.lbl_ZPC_dokument.Text = "123456789"
        Me.lbl_ZPC_dokument.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_26
        '
        Me.lbl_Stat_26.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_26.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_26.Location = New System.Drawing.Point(638, 163)
        Me.lbl_Stat_26.Name = "lbl_Stat_26"
        Me.lbl_Stat_26.Size = New System.Drawing.Size(116, 20)
        Me.lbl_Stat_26.TabIndex = 72
        Me.lbl_Stat_26.Text = "x ZPC dokument:"
        Me.lbl_Stat_26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_storno_sys_broj
        '
        Me.lbl_storno_sys_broj.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_storno_sys_broj.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_storno_sys_broj.Location = New System.Drawing.Point(755, 117)
        Me.lbl_storno_sys_broj.Name = "lbl_storno_sys_broj"
        Me.lbl_storno_sys_broj.Size = New System.Drawing.Size(140, 20)
        Me.lbl_storno_sys_broj.TabIndex = 66
        Me.lbl_storno_sys_broj.Text = "123456789"
        Me.lbl_storno_sys_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_storno_sign
        '
        Me.lbl_storno_sign.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_storno_sign.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_storno_sign.Location = New System.Drawing.Point(755, 96)
        Me.lbl_storno_sign.Name = "lbl_storno_sign"
        Me.lbl_storno_sign.Size = New System.Drawing.Size(140, 20)
        Me.lbl_storno_sign.TabIndex = 64
        Me.lbl_storno_sign.Text = "X S"
        Me.lbl_storno_sign.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_storno_broj
        '
        Me.lbl_storno_broj.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_storno_broj.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_storno_broj.Location = New System.Drawing.Point(755, 138)
        Me.lbl_storno_broj.Name = "lbl_storno_broj"
        Me.lbl_storno_broj.Size = New System.Drawing.Size(140, 20)
        Me.lbl_storno_broj.TabIndex = 68
        Me.lbl_storno_broj.Text = "123456789"
        Me.lbl_storno_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_20
        '
        Me.lbl_Stat_20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_20.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_20.Location = New System.Drawing.Point(638, 96)
        Me.lbl_Stat_20.Name = "lbl_Stat_20"
        Me.lbl_Stat_20.Size = New System.Drawing.Size(116, 20)
        Me.lbl_Stat_20.TabIndex = 63
        Me.lbl_Stat_20.Text = "x Storno oznaka:"
        Me.lbl_Stat_20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_21
        '
        Me.lbl_Stat_21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_21.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_21.Location = New System.Drawing.Point(638, 117)
        Me.lbl_Stat_21.Name = "lbl_Stat_21"
        Me.lbl_Stat_21.Size = New System.Drawing.Size(116, 20)
        Me.lbl_Stat_21.TabIndex = 65
        Me.lbl_Stat_21.Text = "x Storno sist. broj:"
        Me.lbl_Stat_21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_22
        '
        Me.lbl_Stat_22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_22.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_22.Location = New System.Drawing.Point(638, 138)
        Me.lbl_Stat_22.Name = "lbl_Stat_22"
        Me.lbl_Stat_22.Size = New System.Drawing.Size(116, 20)
        Me.lbl_Stat_22.TabIndex = 67
        Me.lbl_Stat_22.Text = "x Storno broj:"
        Me.lbl_Stat_22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Tisak_A4)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Redoslijed)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Excel)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(8, 651)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(1002, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 41
        '
        'UltraButton_Tisak_A4
        '
        Me.UltraButton_Tisak_A4.AcceptsFocus = False
        Me.UltraButton_Tisak_A4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak_A4.Appearance = Appearance25
        Me.UltraButton_Tisak_A4.Location = New System.Drawing.Point(415, 3)
        Me.UltraButton_Tisak_A4.Name = "UltraButton_Tisak_A4"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak_A4.PressedAppearance = Appearance26
        Me.UltraButton_Tisak_A4.Size = New System.Drawing.Size(190, 72)
        Me.UltraButton_Tisak_A4.TabIndex = 90
        Me.UltraButton_Tisak_A4.Text = "ISPIS A4"
        Me.UltraButton_Tisak_A4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Redoslijed
        '
        Me.UltraButton_Redoslijed.AcceptsFocus = False
        Me.UltraButton_Redoslijed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.Appearance = Appearance29
        Me.UltraButton_Redoslijed.Location = New System.Drawing.Point(219, 3)
        Me.UltraButton_Redoslijed.Name = "UltraButton_Redoslijed"
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.PressedAppearance = Appearance30
        Me.UltraButton_Redoslijed.Size = New System.Drawing.Size(190, 72)
        Me.UltraButton_Redoslijed.TabIndex = 89
        Me.UltraButton_Redoslijed.Text = "REDOSLIJED"
        Me.UltraButton_Redoslijed.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Excel
        '
        Me.UltraButton_Excel.AcceptsFocus = False
        Me.UltraButton_Excel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Excel.Appearance = Appearance31
        Me.UltraButton_Excel.Location = New System.Drawing.Point(611, 3)
        Me.UltraButton_Excel.Name = "UltraButton_Excel"
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Excel.PressedAppearance = Appearance32
        Me.UltraButton_Excel.Size = New System.Drawing.Size(190, 72)
        Me.UltraButton_Excel.TabIndex = 9
        Me.UltraButton_Excel.Text = "EXCEL"
        Me.UltraButton_Excel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.ForeColor = System.Drawing.Color.White
        Appearance27.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance27
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(807, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance33
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(190, 72)
        Me.UltraButton_Cancel.TabIndex = 10
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_Stat_17
        '
        Me.lbl_Stat_17.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_17.Location = New System.Drawing.Point(392, 93)
        Me.lbl_Stat_17.Name = "lbl_Stat_17"
        Me.lbl_Stat_17.Size = New System.Drawing.Size(110, 31)
        Me.lbl_Stat_17.TabIndex = 51
        Me.lbl_Stat_17.Text = "x Osnovica:"
        Me.lbl_Stat_17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_netto
        '
        Me.lbl_netto.AutoEllipsis = True
        Me.lbl_netto.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_netto.Location = New System.Drawing.Point(503, 93)
        Me.lbl_netto.Name = "lbl_netto"
        Me.lbl_netto.Size = New System.Drawing.Size(131, 31)
        Me.lbl_netto.TabIndex = 52
        Me.lbl_netto.Text = "1234567890"
        Me.lbl_netto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_sys_broj
        '
        Me.lbl_sys_broj.AutoEllipsis = True
        Me.lbl_sys_broj.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_sys_broj.Location = New System.Drawing.Point(162, 61)
        Me.lbl_sys_broj.Name = "lbl_sys_broj"
        Me.lbl_sys_broj.Size = New System.Drawing.Size(90, 31)
        Me.lbl_sys_broj.TabIndex = 43
        Me.lbl_sys_broj.Text = "x12345"
        Me.lbl_sys_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_10
        '
        Me.lbl_Stat_10.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_10.Location = New System.Drawing.Point(14, 61)
        Me.lbl_Stat_10.Name = "lbl_Stat_10"
        Me.lbl_Stat_10.Size = New System.Drawing.Size(147, 31)
        Me.lbl_Stat_10.TabIndex = 42
        Me.lbl_Stat_10.Text = "x Sistemski broj:"
        Me.lbl_Stat_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_datumDospijeca
        '
        Me.lbl_datumDospijeca.AutoEllipsis = True
        Me.lbl_datumDospijeca.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_datumDospijeca.Location = New System.Drawing.Point(182, 157)
        Me.lbl_datumDospijeca.Name = "lbl_datumDospijeca"
        Me.lbl_datumDospijeca.Size = New System.Drawing.Size(209, 31)
        Me.lbl_datumDospijeca.TabIndex = 58
        Me.lbl_datumDospijeca.Text = "x 12.12. 2009"
        Me.lbl_datumDospijeca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_9
        '
        Me.lbl_Stat_9.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_9.Location = New System.Drawing.Point(14, 157)
        Me.lbl_Stat_9.Name = "lbl_Stat_9"
        Me.lbl_Stat_9.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_9.TabIndex = 57
        Me.lbl_Stat_9.Text = "xDatum dospijeca:"
        Me.lbl_Stat_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_dobavljac_id
        '
        Me.lbl_dobavljac_id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_dobavljac_id.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_dobavljac_id.ForeColor = System.Drawing.Color.White
        Me.lbl_dobavljac_id.Location = New System.Drawing.Point(1008, 61)
        Me.lbl_dobavljac_id.Name = "lbl_dobavljac_id"
        Me.lbl_dobavljac_id.Size = New System.Drawing.Size(16, 31)
        Me.lbl_dobavljac_id.TabIndex = 48
        Me.lbl_dobavljac_id.Text = "1234"
        Me.lbl_dobavljac_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_dobavljac_id.Visible = False
        '
        'lbl_datum
        '
        Me.lbl_datum.AutoEllipsis = True
        Me.lbl_datum.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_datum.Location = New System.Drawing.Point(182, 93)
        Me.lbl_datum.Name = "lbl_datum"
        Me.lbl_datum.Size = New System.Drawing.Size(209, 31)
        Me.lbl_datum.TabIndex = 50
        Me.lbl_datum.Text = "x 12.12. 2009"
        Me.lbl_datum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_6
        '
        Me.lbl_Stat_6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_6.Location = New System.Drawing.Point(14, 125)
        Me.lbl_Stat_6.Name = "lbl_Stat_6"
        Me.lbl_Stat_6.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_6.TabIndex = 53
        Me.lbl_Stat_6.Text = "xDatum knjizenja:"
        Me.lbl_Stat_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_3
        '
        Me.lbl_Stat_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_3.Location = New System.Drawing.Point(14, 93)
        Me.lbl_Stat_3.Name = "lbl_Stat_3"
        Me.lbl_Stat_3.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_3.TabIndex = 49
        Me.lbl_Stat_3.Text = "xDatum primke:"
        Me.lbl_Stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_5
        '
        Me.lbl_Stat_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_5.Location = New System.Drawing.Point(392, 125)
        Me.lbl_Stat_5.Name = "lbl_Stat_5"
        Me.lbl_Stat_5.Size = New System.Drawing.Size(110, 31)
        Me.lbl_Stat_5.TabIndex = 55
        Me.lbl_Stat_5.Text = "x PDV:"
        Me.lbl_Stat_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_pdv
        '
        Me.lbl_pdv.AutoEllipsis = True
        Me.lbl_pdv.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_pdv.Location = New System.Drawing.Point(503, 125)
        Me.lbl_pdv.Name = "lbl_pdv"
        Me.lbl_pdv.Size = New System.Drawing.Size(131, 31)
        Me.lbl_pdv.TabIndex = 56
        Me.lbl_pdv.Text = "1234567890"
        Me.lbl_pdv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_1
        '
        Me.lbl_Stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_1.Location = New System.Drawing.Point(253, 61)
        Me.lbl_Stat_1.Name = "lbl_Stat_1"
        Me.lbl_Stat_1.Size = New System.Drawing.Size(123, 31)
        Me.lbl_Stat_1.TabIndex = 44
        Me.lbl_Stat_1.Text = "xBroj primke:"
        Me.lbl_Stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_broj
        '
        Me.lbl_broj.AutoEllipsis = True
        Me.lbl_broj.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_broj.Location = New System.Drawing.Point(377, 61)
        Me.lbl_broj.Name = "lbl_broj"
        Me.lbl_broj.Size = New System.Drawing.Size(215, 31)
        Me.lbl_broj.TabIndex = 45
        Me.lbl_broj.Text = "xNCP66056443244"
        Me.lbl_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ukupno
        '
        Me.lbl_ukupno.AutoEllipsis = True
        Me.lbl_ukupno.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_ukupno.Location = New System.Drawing.Point(503, 157)
        Me.lbl_ukupno.Name = "lbl_ukupno"
        Me.lbl_ukupno.Size = New System.Drawing.Size(131, 31)
        Me.lbl_ukupno.TabIndex = 60
        Me.lbl_ukupno.Text = "1888767982"
        Me.lbl_ukupno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_2
        '
        Me.lbl_Stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_2.Location = New System.Drawing.Point(593, 61)
        Me.lbl_Stat_2.Name = "lbl_Stat_2"
        Me.lbl_Stat_2.Size = New System.Drawing.Size(109, 31)
        Me.lbl_Stat_2.TabIndex = 46
        Me.lbl_Stat_2.Text = "xDobavljac:"
        Me.lbl_Stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_dobavljac
        '
        Me.lbl_dobavljac.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_dobavljac.AutoEllipsis = True
        Me.lbl_dobavljac.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_dobavljac.Location = New System.Drawing.Point(703, 61)
        Me.lbl_dobavljac.Name = "lbl_dobavljac"
        Me.lbl_dobavljac.Size = New System.Drawing.Size(304, 31)
        Me.lbl_dobavljac.TabIndex = 47
        Me.lbl_dobavljac.Text = "Sample text"
        Me.lbl_dobavljac.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(9, 2)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(1001, 51)
        Me.lbl_main.TabIndex = 40
        Me.lbl_main.Text = "x UNOS NOVE PRIMKE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Stat_4
        '
        Me.lbl_Stat_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_4.Location = New System.Drawing.Point(392, 157)
        Me.lbl_Stat_4.Name = "lbl_Stat_4"
        Me.lbl_Stat_4.Size = New System.Drawing.Size(110, 31)
        Me.lbl_Stat_4.TabIndex = 59
        Me.lbl_Stat_4.Text = "xIznos:"
        Me.lbl_Stat_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_napomena
        '
        Me.lbl_napomena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_napomena.AutoEllipsis = True
        Me.lbl_napomena.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_napomena.Location = New System.Drawing.Point(122, 189)
        Me.lbl_napomena.Name = "lbl_napomena"
        Me.lbl_napomena.Size = New System.Drawing.Size(670, 23)
        Me.lbl_napomena.TabIndex = 62
        Me.lbl_napomena.Text = "623456789052345678901234567890"
        Me.lbl_napomena.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_datumKnjizenja
        '
        Me.lbl_datumKnjizenja.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_datumKnjizenja.Location = New System.Drawing.Point(182, 125)
        Me.lbl_datumKnjizenja.Name = "lbl_datumKnjizenja"
        Me.lbl_datumKnjizenja.Size = New System.Drawing.Size(209, 31)
        Me.lbl_datumKnjizenja.TabIndex = 54
        Me.lbl_datumKnjizenja.Text = "x 12.12. 2009 23:45"
        Me.lbl_datumKnjizenja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_7
        '
        Me.lbl_Stat_7.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_7.Location = New System.Drawing.Point(15, 189)
        Me.lbl_Stat_7.Name = "lbl_Stat_7"
        Me.lbl_Stat_7.Size = New System.Drawing.Size(106, 23)
        Me.lbl_Stat_7.TabIndex = 61
        Me.lbl_Stat_7.Text = "x Napomena:"
        Me.lbl_Stat_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelMain
        '
        Me.PanelMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain.Controls.Add(Me.PanelMain2)
        Me.PanelMain.Location = New System.Drawing.Point(-2, 215)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(1022, 465)
        Me.PanelMain.TabIndex = 69
        '
        'PanelMain2
        '
        Me.PanelMain2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_27)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Pov_Naknada)
        Me.PanelMain2.Controls.Add(Me.lbl_count_zaduzenje_MPC)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_25)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_24)
        Me.PanelMain2.Controls.Add(Me.lbl_count_zaduzenje_PDV)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_23)
        Me.PanelMain2.Controls.Add(Me.lbl_count_zaduzenje_VPC)
        Me.PanelMain2.Controls.Add(Me.Panel_GridMain)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_TOTAL)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_8)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_13)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_PDV)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_12)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Offset_TOTAL)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_NETTO)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Offset_PDV)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Offset_NETTO)
        Me.PanelMain2.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain2.Name = "PanelMain2"
        Me.PanelMain2.Size = New System.Drawing.Size(1022, 433)
        Me.PanelMain2.TabIndex = 0
        '
        'lbl_Stat_27
        '
        Me.lbl_Stat_27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_27.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_27.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_27.Location = New System.Drawing.Point(9, 405)
        Me.lbl_Stat_27.Name = "lbl_Stat_27"
        Me.lbl_Stat_27.Size = New System.Drawing.Size(120, 22)
        Me.lbl_Stat_27.TabIndex = 16
        Me.lbl_Stat_27.Text = "x Uk.pov.naknada:"
        Me.lbl_Stat_27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_Pov_Naknada
        '
        Me.lbl_Count_Pov_Naknada.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Pov_Naknada.AutoEllipsis = True
        Me.lbl_Count_Pov_Naknada.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Pov_Naknada.Location = New System.Drawing.Point(130, 405)
        Me.lbl_Count_Pov_Naknada.Name = "lbl_Count_Pov_Naknada"
        Me.lbl_Count_Pov_Naknada.Size = New System.Drawing.Size(95, 22)
        Me.lbl_Count_Pov_Naknada.TabIndex = 17
        Me.lbl_Count_Pov_Naknada.Text = "4.512.234,56"
        Me.lbl_Count_Pov_Naknada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_count_zaduzenje_MPC
        '
        Me.lbl_count_zaduzenje_MPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_count_zaduzenje_MPC.AutoEllipsis = True
        Me.lbl_count_zaduzenje_MPC.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_count_zaduzenje_MPC.Location = New System.Drawing.Point(857, 405)
        Me.lbl_count_zaduzenje_MPC.Name = "lbl_count_zaduzenje_MPC"
        Me.lbl_count_zaduzenje_MPC.Size = New System.Drawing.Size(122, 22)
        Me.lbl_count_zaduzenje_MPC.TabIndex = 15
        Me.lbl_count_zaduzenje_MPC.Text = "34.542.234,56"
        Me.lbl_count_zaduzenje_MPC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_25
        '
        Me.lbl_Stat_25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_25.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_25.Location = New System.Drawing.Point(718, 405)
        Me.lbl_Stat_25.Name = "lbl_Stat_25"
        Me.lbl_Stat_25.Size = New System.Drawing.Size(138, 22)
        Me.lbl_Stat_25.TabIndex = 14
        Me.lbl_Stat_25.Text = "x Zaduzenje Ukupno:"
        Me.lbl_Stat_25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_24
        '
        Me.lbl_Stat_24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_24.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_24.Location = New System.Drawing.Point(484, 405)
        Me.lbl_Stat_24.Name = "lbl_Stat_24"
        Me.lbl_Stat_24.Size = New System.Drawing.Size(120, 22)
        Me.lbl_Stat_24.TabIndex = 12
        Me.lbl_Stat_24.Text = "x Zaduzenje PDV:"
        Me.lbl_Stat_24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_count_zaduzenje_PDV
        '
        Me.lbl_count_zaduzenje_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_count_zaduzenje_PDV.AutoEllipsis = True
        Me.lbl_count_zaduzenje_PDV.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_count_zaduzenje_PDV.Location = New System.Drawing.Point(605, 405)
        Me.lbl_count_zaduzenje_PDV.Name = "lbl_count_zaduzenje_PDV"
        Me.lbl_count_zaduzenje_PDV.Size = New System.Drawing.Size(112, 22)
        Me.lbl_count_zaduzenje_PDV.TabIndex = 13
        Me.lbl_count_zaduzenje_PDV.Text = "4.512.234,56"
        Me.lbl_count_zaduzenje_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_23
        '
        Me.lbl_Stat_23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_23.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_23.Location = New System.Drawing.Point(226, 405)
        Me.lbl_Stat_23.Name = "lbl_Stat_23"
        Me.lbl_Stat_23.Size = New System.Drawing.Size(144, 22)
        Me.lbl_Stat_23.TabIndex = 10
        Me.lbl_Stat_23.Text = "x Zaduzenje Osnovica:"
        Me.lbl_Stat_23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_count_zaduzenje_VPC
        '
        Me.lbl_count_zaduzenje_VPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_count_zaduzenje_VPC.AutoEllipsis = True
        Me.lbl_count_zaduzenje_VPC.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_count_zaduzenje_VPC.Location = New System.Drawing.Point(371, 405)
        Me.lbl_count_zaduzenje_VPC.Name = "lbl_count_zaduzenje_VPC"
        Me.lbl_count_zaduzenje_VPC.Size = New System.Drawing.Size(112, 22)
        Me.lbl_count_zaduzenje_VPC.TabIndex = 11
        Me.lbl_count_zaduzenje_VPC.Text = "35.512.234,56"
        Me.lbl_count_zaduzenje_VPC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_GridMain
        '
        Me.Panel_GridMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_GridMain.Controls.Add(Me.Panel_Buttons_UpDown)
        Me.Panel_GridMain.Controls.Add(Me.UltraGrid_Main)
        Me.Panel_GridMain.Location = New System.Drawing.Point(0, 0)
        Me.Panel_GridMain.Name = "Panel_GridMain"
        Me.Panel_GridMain.Size = New System.Drawing.Size(1022, 336)
        Me.Panel_GridMain.TabIndex = 0
        '
        'Panel_Buttons_UpDown
        '
        Me.Panel_Buttons_UpDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_down)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_down)
        Me.Panel_Buttons_UpDown.Location = New System.Drawing.Point(941, 0)
        Me.Panel_Buttons_UpDown.Name = "Panel_Buttons_UpDown"
        Me.Panel_Buttons_UpDown.Size = New System.Drawing.Size(80, 333)
        Me.Panel_Buttons_UpDown.TabIndex = 1
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.ForeColor = System.Drawing.Color.Gray
        Appearance28.Image = CType(resources.GetObject("Appearance28.Image"), Object)
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance28
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(1, 3)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_up.PressedAppearance = Appearance34
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(74, 68)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance44.ForeColor = System.Drawing.Color.Gray
        Appearance44.Image = CType(resources.GetObject("Appearance36.Image"), Object)
        Appearance44.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance44.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance44
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(1, 221)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_down.PressedAppearance = Appearance45
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(74, 68)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance46.ForeColor = System.Drawing.Color.Gray
        Appearance46.Image = CType(resources.GetObject("Appearance30.Image"), Object)
        Appearance46.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance46.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance46
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(1, 76)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance47
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(74, 68)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance48.ForeColor = System.Drawing.Color.Gray
        Appearance48.Image = CType(resources.GetObject("Appearance26.Image"), Object)
        Appearance48.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance48.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance48
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(1, 149)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance49
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(74, 68)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGrid_Main
        '
        Me.UltraGrid_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance50.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_Main.DisplayLayout.Appearance = Appearance50
        Me.UltraGrid_Main.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance51.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.CardAreaAppearance = Appearance51
        Me.UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance52.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance52
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance53
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance54.BackColor = System.Drawing.Color.Black
        ScrollBarLook1.Appearance = Appearance54
        Me.UltraGrid_Main.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(936, 333)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_Count_TOTAL
        '
        Me.lbl_Count_TOTAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_TOTAL.AutoEllipsis = True
        Me.lbl_Count_TOTAL.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_TOTAL.Location = New System.Drawing.Point(781, 339)
        Me.lbl_Count_TOTAL.Name = "lbl_Count_TOTAL"
        Me.lbl_Count_TOTAL.Size = New System.Drawing.Size(168, 31)
        Me.lbl_Count_TOTAL.TabIndex = 6
        Me.lbl_Count_TOTAL.Text = "34.542.234,56"
        Me.lbl_Count_TOTAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_8
        '
        Me.lbl_Stat_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_8.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_8.Location = New System.Drawing.Point(682, 339)
        Me.lbl_Stat_8.Name = "lbl_Stat_8"
        Me.lbl_Stat_8.Size = New System.Drawing.Size(98, 31)
        Me.lbl_Stat_8.TabIndex = 5
        Me.lbl_Stat_8.Text = "x Ukupno:"
        Me.lbl_Stat_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_13
        '
        Me.lbl_Stat_13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_13.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_13.Location = New System.Drawing.Point(454, 339)
        Me.lbl_Stat_13.Name = "lbl_Stat_13"
        Me.lbl_Stat_13.Size = New System.Drawing.Size(71, 31)
        Me.lbl_Stat_13.TabIndex = 3
        Me.lbl_Stat_13.Text = "x PDV:"
        Me.lbl_Stat_13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_PDV
        '
        Me.lbl_Count_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_PDV.AutoEllipsis = True
        Me.lbl_Count_PDV.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_PDV.Location = New System.Drawing.Point(526, 339)
        Me.lbl_Count_PDV.Name = "lbl_Count_PDV"
        Me.lbl_Count_PDV.Size = New System.Drawing.Size(155, 31)
        Me.lbl_Count_PDV.TabIndex = 4
        Me.lbl_Count_PDV.Text = "4.512.234,56"
        Me.lbl_Count_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_12
        '
        Me.lbl_Stat_12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_12.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_12.Location = New System.Drawing.Point(182, 339)
        Me.lbl_Stat_12.Name = "lbl_Stat_12"
        Me.lbl_Stat_12.Size = New System.Drawing.Size(106, 31)
        Me.lbl_Stat_12.TabIndex = 1
        Me.lbl_Stat_12.Text = "x Osnovica:"
        Me.lbl_Stat_12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_Offset_TOTAL
        '
        Me.lbl_Count_Offset_TOTAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Offset_TOTAL.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Offset_TOTAL.ForeColor = System.Drawing.Color.Red
        Me.lbl_Count_Offset_TOTAL.Location = New System.Drawing.Point(784, 371)
        Me.lbl_Count_Offset_TOTAL.Name = "lbl_Count_Offset_TOTAL"
        Me.lbl_Count_Offset_TOTAL.Size = New System.Drawing.Size(160, 20)
        Me.lbl_Count_Offset_TOTAL.TabIndex = 9
        Me.lbl_Count_Offset_TOTAL.Text = "x 12.567,45"
        Me.lbl_Count_Offset_TOTAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Count_NETTO
        '
        Me.lbl_Count_NETTO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_NETTO.AutoEllipsis = True
        Me.lbl_Count_NETTO.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_NETTO.Location = New System.Drawing.Point(289, 339)
        Me.lbl_Count_NETTO.Name = "lbl_Count_NETTO"
        Me.lbl_Count_NETTO.Size = New System.Drawing.Size(164, 31)
        Me.lbl_Count_NETTO.TabIndex = 2
        Me.lbl_Count_NETTO.Text = "35.512.234,56"
        Me.lbl_Count_NETTO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Count_Offset_PDV
        '
        Me.lbl_Count_Offset_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Offset_PDV.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Offset_PDV.ForeColor = System.Drawing.Color.Red
        Me.lbl_Count_Offset_PDV.Location = New System.Drawing.Point(529, 371)
        Me.lbl_Count_Offset_PDV.Name = "lbl_Count_Offset_PDV"
        Me.lbl_Count_Offset_PDV.Size = New System.Drawing.Size(155, 20)
        Me.lbl_Count_Offset_PDV.TabIndex = 8
        Me.lbl_Count_Offset_PDV.Text = "x 12.567,45"
        Me.lbl_Count_Offset_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Count_Offset_NETTO
        '
        Me.lbl_Count_Offset_NETTO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Offset_NETTO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Offset_NETTO.ForeColor = System.Drawing.Color.Red
        Me.lbl_Count_Offset_NETTO.Location = New System.Drawing.Point(292, 371)
        Me.lbl_Count_Offset_NETTO.Name = "lbl_Count_Offset_NETTO"
        Me.lbl_Count_Offset_NETTO.Size = New System.Drawing.Size(164, 20)
        Me.lbl_Count_Offset_NETTO.TabIndex = 7
        Me.lbl_Count_Offset_NETTO.Text = "x 12.567,45"
        Me.lbl_Count_Offset_NETTO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_Custom_CALVATEC_Primka_Item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1022, 736)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.lbl_Stat_28)
        Me.Controls.Add(Me.lbl_ZPC_dokument)
        Me.Controls.Add(Me.lbl_Stat_26)
        Me.Controls.Add(Me.lbl_storno_sys_broj)
        Me.Controls.Add(Me.lbl_storno_sign)
        Me.Controls.Add(Me.lbl_storno_broj)
        Me.Controls.Add(Me.lbl_Stat_20)
        Me.Controls.Add(Me.lbl_Stat_21)
        Me.Controls.Add(Me.lbl_Stat_22)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.lbl_Stat_17)
        Me.Controls.Add(Me.lbl_netto)
        Me.Controls.Add(Me.lbl_sys_broj)
        Me.Controls.Add(Me.lbl_Stat_10)
        Me.Controls.Add(Me.lbl_datumDospijeca)
        Me.Controls.Add(Me.lbl_Stat_9)
        Me.Controls.Add(Me.lbl_dobavljac_id)
        Me.Controls.Add(Me.lbl_datum)
        Me.Controls.Add(Me.lbl_Stat_6)
        Me.Controls.Add(Me.lbl_Stat_3)
        Me.Controls.Add(Me.lbl_Stat_5)
        Me.Controls.Add(Me.lbl_pdv)
        Me.Controls.Add(Me.lbl_Stat_1)
        Me.Controls.Add(Me.lbl_broj)
        Me.Controls.Add(Me.lbl_ukupno)
        Me.Controls.Add(Me.lbl_Stat_2)
        Me.Controls.Add(Me.lbl_dobavljac)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_Stat_4)
        Me.Controls.Add(Me.lbl_napomena)
        Me.Controls.Add(Me.lbl_datumKnjizenja)
        Me.Controls.Add(Me.lbl_Stat_7)
        Me.Controls.Add(Me.PanelMain)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Custom_CALVATEC_Primka_Item"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Custom_CALVATEC_Primka_Item"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain2.ResumeLayout(False)
        Me.Panel_GridMain.ResumeLayout(False)
        Me.Panel_Buttons_UpDown.ResumeLayout(False)
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_status As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_28 As System.Windows.Forms.Label
    Friend WithEvents lbl_ZPC_dokument As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_26 As System.Windows.Forms.Label
    Friend WithEvents lbl_storno_sys_broj As System.Windows.Forms.Label
    Friend WithEvents lbl_storno_sign As System.Windows.Forms.Label
    Friend WithEvents lbl_storno_broj As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_20 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_21 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_22 As System.Windows.Forms.Label
    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_Tisak_A4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Redoslijed As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Excel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_Stat_17 As System.Windows.Forms.Label
    Friend WithEvents lbl_netto As System.Windows.Forms.Label
    Friend WithEvents lbl_sys_broj As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_10 As System.Windows.Forms.Label
    Friend WithEvents lbl_datumDospijeca As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_dobavljac_id As System.Windows.Forms.Label
    Friend WithEvents lbl_datum As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_pdv As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_broj As System.Windows.Forms.Label
    Friend WithEvents lbl_ukupno As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_dobavljac As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_napomena As System.Windows.Forms.Label
    Friend WithEvents lbl_datumKnjizenja As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_7 As System.Windows.Forms.Label
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents PanelMain2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Stat_27 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_Pov_Naknada As System.Windows.Forms.Label
    Friend WithEvents lbl_count_zaduzenje_MPC As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_25 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_24 As System.Windows.Forms.Label
    Friend WithEvents lbl_count_zaduzenje_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_23 As System.Windows.Forms.Label
    Friend WithEvents lbl_count_zaduzenje_VPC As System.Windows.Forms.Label
    Friend WithEvents Panel_GridMain As System.Windows.Forms.Panel
    Friend WithEvents Panel_Buttons_UpDown As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_page_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lbl_Count_TOTAL As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_13 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_12 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_Offset_TOTAL As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_NETTO As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_Offset_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_Offset_NETTO As System.Windows.Forms.Label
End Class
