<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Djelatnik_OPCIJE_NACINI_PLACANJA_VISE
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
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Djelatnik_OPCIJE_NACINI_PLACANJA_VISE))
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_placanje_3_cat_ID = New System.Windows.Forms.Label()
        Me.lbl_placanje_2_cat_ID = New System.Windows.Forms.Label()
        Me.lbl_placanje_1_cat_ID = New System.Windows.Forms.Label()
        Me.btn_Zakljucak = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Zakljucak_R = New Infragistics.Win.Misc.UltraButton()
        Me.btn_placanje_2_Izacunaj = New Infragistics.Win.Misc.UltraButton()
        Me.btn_placanje_1_Izacunaj = New Infragistics.Win.Misc.UltraButton()
        Me.btn_placanje_3_Izacunaj = New Infragistics.Win.Misc.UltraButton()
        Me.lab_opt_F_1 = New System.Windows.Forms.Label()
        Me.lab_opt_F_2 = New System.Windows.Forms.Label()
        Me.txt_placanje_3_Iznos = New System.Windows.Forms.TextBox()
        Me.lbl_stat_placanje_3_Total = New System.Windows.Forms.Label()
        Me.lbl_placanje_3_ID = New System.Windows.Forms.Label()
        Me.txt_placanje_3_Name = New System.Windows.Forms.TextBox()
        Me.lbl_stat_placanje_3_Name = New System.Windows.Forms.Label()
        Me.txt_placanje_2_Iznos = New System.Windows.Forms.TextBox()
        Me.lbl_stat_placanje_2_Total = New System.Windows.Forms.Label()
        Me.lbl_placanje_2_ID = New System.Windows.Forms.Label()
        Me.txt_placanje_2_Name = New System.Windows.Forms.TextBox()
        Me.lbl_stat_placanje_2_Name = New System.Windows.Forms.Label()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_stat_UKUPNO = New System.Windows.Forms.Label()
        Me.txt_placanje_1_Iznos = New System.Windows.Forms.TextBox()
        Me.lbl_stat_placanje_1_Total = New System.Windows.Forms.Label()
        Me.lbl_placanje_1_ID = New System.Windows.Forms.Label()
        Me.txt_placanje_1_Name = New System.Windows.Forms.TextBox()
        Me.lbl_stat_placanje_1_Name = New System.Windows.Forms.Label()
        Me.lbl_UKUPNO = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.btn_placanje_1_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.btn_placanje_1_Select = New Infragistics.Win.Misc.UltraButton()
        Me.btn_placanje_2_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.btn_placanje_2_Select = New Infragistics.Win.Misc.UltraButton()
        Me.btn_placanje_3_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.btn_placanje_3_Select = New Infragistics.Win.Misc.UltraButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_placanje_3_cat_ID
        '
        Me.lbl_placanje_3_cat_ID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_placanje_3_cat_ID.Location = New System.Drawing.Point(8, 474)
        Me.lbl_placanje_3_cat_ID.Name = "lbl_placanje_3_cat_ID"
        Me.lbl_placanje_3_cat_ID.Size = New System.Drawing.Size(10, 31)
        Me.lbl_placanje_3_cat_ID.TabIndex = 25
        Me.lbl_placanje_3_cat_ID.Text = "1"
        Me.lbl_placanje_3_cat_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_placanje_3_cat_ID.Visible = False
        '
        'lbl_placanje_2_cat_ID
        '
        Me.lbl_placanje_2_cat_ID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_placanje_2_cat_ID.Location = New System.Drawing.Point(8, 376)
        Me.lbl_placanje_2_cat_ID.Name = "lbl_placanje_2_cat_ID"
        Me.lbl_placanje_2_cat_ID.Size = New System.Drawing.Size(10, 31)
        Me.lbl_placanje_2_cat_ID.TabIndex = 16
        Me.lbl_placanje_2_cat_ID.Text = "1"
        Me.lbl_placanje_2_cat_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_placanje_2_cat_ID.Visible = False
        '
        'lbl_placanje_1_cat_ID
        '
        Me.lbl_placanje_1_cat_ID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_placanje_1_cat_ID.Location = New System.Drawing.Point(8, 276)
        Me.lbl_placanje_1_cat_ID.Name = "lbl_placanje_1_cat_ID"
        Me.lbl_placanje_1_cat_ID.Size = New System.Drawing.Size(10, 31)
        Me.lbl_placanje_1_cat_ID.TabIndex = 7
        Me.lbl_placanje_1_cat_ID.Text = "1"
        Me.lbl_placanje_1_cat_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_placanje_1_cat_ID.Visible = False
        '
        'btn_Zakljucak
        '
        Me.btn_Zakljucak.AcceptsFocus = False
        Me.btn_Zakljucak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_Zakljucak.Appearance = Appearance1
        Me.btn_Zakljucak.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Zakljucak.ImageSize = New System.Drawing.Size(32, 32)
        Me.btn_Zakljucak.Location = New System.Drawing.Point(265, 592)
        Me.btn_Zakljucak.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_Zakljucak.Name = "btn_Zakljucak"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Zakljucak.PressedAppearance = Appearance2
        Me.btn_Zakljucak.Size = New System.Drawing.Size(134, 72)
        Me.btn_Zakljucak.TabIndex = 36
        Me.btn_Zakljucak.Text = "x Zakljucak"
        Me.btn_Zakljucak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Zakljucak_R
        '
        Me.btn_Zakljucak_R.AcceptsFocus = False
        Me.btn_Zakljucak_R.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_Zakljucak_R.Appearance = Appearance3
        Me.btn_Zakljucak_R.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Zakljucak_R.ImageSize = New System.Drawing.Size(32, 32)
        Me.btn_Zakljucak_R.Location = New System.Drawing.Point(403, 592)
        Me.btn_Zakljucak_R.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_Zakljucak_R.Name = "btn_Zakljucak_R"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Zakljucak_R.PressedAppearance = Appearance4
        Me.btn_Zakljucak_R.Size = New System.Drawing.Size(134, 72)
        Me.btn_Zakljucak_R.TabIndex = 37
        Me.btn_Zakljucak_R.Text = "x Zakljucak (R1/R2)"
        Me.btn_Zakljucak_R.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_placanje_2_Izacunaj
        '
        Me.btn_placanje_2_Izacunaj.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_placanje_2_Izacunaj.Appearance = Appearance5
        Me.btn_placanje_2_Izacunaj.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_placanje_2_Izacunaj.Location = New System.Drawing.Point(527, 377)
        Me.btn_placanje_2_Izacunaj.Name = "btn_placanje_2_Izacunaj"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_placanje_2_Izacunaj.PressedAppearance = Appearance6
        Me.btn_placanje_2_Izacunaj.Size = New System.Drawing.Size(132, 33)
        Me.btn_placanje_2_Izacunaj.TabIndex = 19
        Me.btn_placanje_2_Izacunaj.Text = "xIzacunaj"
        Me.btn_placanje_2_Izacunaj.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_placanje_1_Izacunaj
        '
        Me.btn_placanje_1_Izacunaj.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_placanje_1_Izacunaj.Appearance = Appearance7
        Me.btn_placanje_1_Izacunaj.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_placanje_1_Izacunaj.Location = New System.Drawing.Point(527, 277)
        Me.btn_placanje_1_Izacunaj.Name = "btn_placanje_1_Izacunaj"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_placanje_1_Izacunaj.PressedAppearance = Appearance8
        Me.btn_placanje_1_Izacunaj.Size = New System.Drawing.Size(132, 33)
        Me.btn_placanje_1_Izacunaj.TabIndex = 10
        Me.btn_placanje_1_Izacunaj.Text = "xIzacunaj"
        Me.btn_placanje_1_Izacunaj.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_placanje_3_Izacunaj
        '
        Me.btn_placanje_3_Izacunaj.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_placanje_3_Izacunaj.Appearance = Appearance9
        Me.btn_placanje_3_Izacunaj.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_placanje_3_Izacunaj.Location = New System.Drawing.Point(527, 475)
        Me.btn_placanje_3_Izacunaj.Name = "btn_placanje_3_Izacunaj"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_placanje_3_Izacunaj.PressedAppearance = Appearance10
        Me.btn_placanje_3_Izacunaj.Size = New System.Drawing.Size(132, 33)
        Me.btn_placanje_3_Izacunaj.TabIndex = 28
        Me.btn_placanje_3_Izacunaj.Text = "xIzacunaj"
        Me.btn_placanje_3_Izacunaj.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_opt_F_1
        '
        Me.lab_opt_F_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_opt_F_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_opt_F_1.Location = New System.Drawing.Point(1, 620)
        Me.lab_opt_F_1.Name = "lab_opt_F_1"
        Me.lab_opt_F_1.Size = New System.Drawing.Size(671, 26)
        Me.lab_opt_F_1.TabIndex = 32
        Me.lab_opt_F_1.Text = "x  ENTER - Nastavak    ESC - Izlaz"
        Me.lab_opt_F_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_opt_F_2
        '
        Me.lab_opt_F_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_opt_F_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_opt_F_2.Location = New System.Drawing.Point(1, 646)
        Me.lab_opt_F_2.Name = "lab_opt_F_2"
        Me.lab_opt_F_2.Size = New System.Drawing.Size(671, 26)
        Me.lab_opt_F_2.TabIndex = 31
        Me.lab_opt_F_2.Text = "x  ENTER - Nastavak    ESC - Izlaz"
        Me.lab_opt_F_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_placanje_3_Iznos
        '
        Me.txt_placanje_3_Iznos.BackColor = System.Drawing.Color.White
        Me.txt_placanje_3_Iznos.ForeColor = System.Drawing.Color.Black
        Me.txt_placanje_3_Iznos.Location = New System.Drawing.Point(204, 475)
        Me.txt_placanje_3_Iznos.MaxLength = 25
        Me.txt_placanje_3_Iznos.Name = "txt_placanje_3_Iznos"
        Me.txt_placanje_3_Iznos.Size = New System.Drawing.Size(312, 30)
        Me.txt_placanje_3_Iznos.TabIndex = 27
        '
        'lbl_stat_placanje_3_Total
        '
        Me.lbl_stat_placanje_3_Total.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_placanje_3_Total.Location = New System.Drawing.Point(19, 474)
        Me.lbl_stat_placanje_3_Total.Name = "lbl_stat_placanje_3_Total"
        Me.lbl_stat_placanje_3_Total.Size = New System.Drawing.Size(179, 31)
        Me.lbl_stat_placanje_3_Total.TabIndex = 26
        Me.lbl_stat_placanje_3_Total.Text = "x Iznos plaćanja 3:"
        Me.lbl_stat_placanje_3_Total.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_placanje_3_ID
        '
        Me.lbl_placanje_3_ID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_placanje_3_ID.Location = New System.Drawing.Point(8, 434)
        Me.lbl_placanje_3_ID.Name = "lbl_placanje_3_ID"
        Me.lbl_placanje_3_ID.Size = New System.Drawing.Size(10, 31)
        Me.lbl_placanje_3_ID.TabIndex = 20
        Me.lbl_placanje_3_ID.Text = "1"
        Me.lbl_placanje_3_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_placanje_3_ID.Visible = False
        '
        'txt_placanje_3_Name
        '
        Me.txt_placanje_3_Name.BackColor = System.Drawing.Color.White
        Me.txt_placanje_3_Name.ForeColor = System.Drawing.Color.Black
        Me.txt_placanje_3_Name.Location = New System.Drawing.Point(204, 435)
        Me.txt_placanje_3_Name.MaxLength = 25
        Me.txt_placanje_3_Name.Name = "txt_placanje_3_Name"
        Me.txt_placanje_3_Name.ReadOnly = True
        Me.txt_placanje_3_Name.Size = New System.Drawing.Size(312, 30)
        Me.txt_placanje_3_Name.TabIndex = 22
        '
        'lbl_stat_placanje_3_Name
        '
        Me.lbl_stat_placanje_3_Name.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_placanje_3_Name.Location = New System.Drawing.Point(19, 434)
        Me.lbl_stat_placanje_3_Name.Name = "lbl_stat_placanje_3_Name"
        Me.lbl_stat_placanje_3_Name.Size = New System.Drawing.Size(179, 31)
        Me.lbl_stat_placanje_3_Name.TabIndex = 21
        Me.lbl_stat_placanje_3_Name.Text = "x Vrsta plaćanja 3:"
        Me.lbl_stat_placanje_3_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_placanje_2_Iznos
        '
        Me.txt_placanje_2_Iznos.BackColor = System.Drawing.Color.White
        Me.txt_placanje_2_Iznos.ForeColor = System.Drawing.Color.Black
        Me.txt_placanje_2_Iznos.Location = New System.Drawing.Point(204, 377)
        Me.txt_placanje_2_Iznos.MaxLength = 25
        Me.txt_placanje_2_Iznos.Name = "txt_placanje_2_Iznos"
        Me.txt_placanje_2_Iznos.Size = New System.Drawing.Size(312, 30)
        Me.txt_placanje_2_Iznos.TabIndex = 18
        '
        'lbl_stat_placanje_2_Total
        '
        Me.lbl_stat_placanje_2_Total.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_placanje_2_Total.Location = New System.Drawing.Point(19, 376)
        Me.lbl_stat_placanje_2_Total.Name = "lbl_stat_placanje_2_Total"
        Me.lbl_stat_placanje_2_Total.Size = New System.Drawing.Size(179, 31)
        Me.lbl_stat_placanje_2_Total.TabIndex = 17
        Me.lbl_stat_placanje_2_Total.Text = "x Iznos plaćanja 2:"
        Me.lbl_stat_placanje_2_Total.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_placanje_2_ID
        '
        Me.lbl_placanje_2_ID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_placanje_2_ID.Location = New System.Drawing.Point(8, 336)
        Me.lbl_placanje_2_ID.Name = "lbl_placanje_2_ID"
        Me.lbl_placanje_2_ID.Size = New System.Drawing.Size(10, 31)
        Me.lbl_placanje_2_ID.TabIndex = 11
        Me.lbl_placanje_2_ID.Text = "1"
        Me.lbl_placanje_2_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_placanje_2_ID.Visible = False
        '
        'txt_placanje_2_Name
        '
        Me.txt_placanje_2_Name.BackColor = System.Drawing.Color.White
        Me.txt_placanje_2_Name.ForeColor = System.Drawing.Color.Black
        Me.txt_placanje_2_Name.Location = New System.Drawing.Point(204, 337)
        Me.txt_placanje_2_Name.MaxLength = 25
        Me.txt_placanje_2_Name.Name = "txt_placanje_2_Name"
        Me.txt_placanje_2_Name.ReadOnly = True
        Me.txt_placanje_2_Name.Size = New System.Drawing.Size(312, 30)
        Me.txt_placanje_2_Name.TabIndex = 13
        '
        'lbl_stat_placanje_2_Name
        '
        Me.lbl_stat_placanje_2_Name.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_placanje_2_Name.Location = New System.Drawing.Point(19, 336)
        Me.lbl_stat_placanje_2_Name.Name = "lbl_stat_placanje_2_Name"
        Me.lbl_stat_placanje_2_Name.Size = New System.Drawing.Size(179, 31)
        Me.lbl_stat_placanje_2_Name.TabIndex = 12
        Me.lbl_stat_placanje_2_Name.Text = "x Vrsta plaćanja 2:"
        Me.lbl_stat_placanje_2_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_description.Location = New System.Drawing.Point(7, 121)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(484, 109)
        Me.lbl_description.TabIndex = 1
        Me.lbl_description.Text = resources.GetString("lbl_description.Text")
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat_UKUPNO
        '
        Me.lbl_stat_UKUPNO.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_UKUPNO.Location = New System.Drawing.Point(10, 540)
        Me.lbl_stat_UKUPNO.Name = "lbl_stat_UKUPNO"
        Me.lbl_stat_UKUPNO.Size = New System.Drawing.Size(292, 31)
        Me.lbl_stat_UKUPNO.TabIndex = 29
        Me.lbl_stat_UKUPNO.Text = "x Ukupan iznos racuna:"
        Me.lbl_stat_UKUPNO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_placanje_1_Iznos
        '
        Me.txt_placanje_1_Iznos.BackColor = System.Drawing.Color.White
        Me.txt_placanje_1_Iznos.ForeColor = System.Drawing.Color.Black
        Me.txt_placanje_1_Iznos.Location = New System.Drawing.Point(204, 277)
        Me.txt_placanje_1_Iznos.MaxLength = 25
        Me.txt_placanje_1_Iznos.Name = "txt_placanje_1_Iznos"
        Me.txt_placanje_1_Iznos.Size = New System.Drawing.Size(312, 30)
        Me.txt_placanje_1_Iznos.TabIndex = 9
        '
        'lbl_stat_placanje_1_Total
        '
        Me.lbl_stat_placanje_1_Total.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_placanje_1_Total.Location = New System.Drawing.Point(19, 276)
        Me.lbl_stat_placanje_1_Total.Name = "lbl_stat_placanje_1_Total"
        Me.lbl_stat_placanje_1_Total.Size = New System.Drawing.Size(179, 31)
        Me.lbl_stat_placanje_1_Total.TabIndex = 8
        Me.lbl_stat_placanje_1_Total.Text = "x Iznos plaćanja 1:"
        Me.lbl_stat_placanje_1_Total.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_placanje_1_ID
        '
        Me.lbl_placanje_1_ID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_placanje_1_ID.Location = New System.Drawing.Point(8, 236)
        Me.lbl_placanje_1_ID.Name = "lbl_placanje_1_ID"
        Me.lbl_placanje_1_ID.Size = New System.Drawing.Size(10, 31)
        Me.lbl_placanje_1_ID.TabIndex = 2
        Me.lbl_placanje_1_ID.Text = "1"
        Me.lbl_placanje_1_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_placanje_1_ID.Visible = False
        '
        'txt_placanje_1_Name
        '
        Me.txt_placanje_1_Name.BackColor = System.Drawing.Color.White
        Me.txt_placanje_1_Name.ForeColor = System.Drawing.Color.Black
        Me.txt_placanje_1_Name.Location = New System.Drawing.Point(204, 237)
        Me.txt_placanje_1_Name.MaxLength = 25
        Me.txt_placanje_1_Name.Name = "txt_placanje_1_Name"
        Me.txt_placanje_1_Name.ReadOnly = True
        Me.txt_placanje_1_Name.Size = New System.Drawing.Size(312, 30)
        Me.txt_placanje_1_Name.TabIndex = 4
        '
        'lbl_stat_placanje_1_Name
        '
        Me.lbl_stat_placanje_1_Name.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_placanje_1_Name.Location = New System.Drawing.Point(19, 236)
        Me.lbl_stat_placanje_1_Name.Name = "lbl_stat_placanje_1_Name"
        Me.lbl_stat_placanje_1_Name.Size = New System.Drawing.Size(179, 31)
        Me.lbl_stat_placanje_1_Name.TabIndex = 3
        Me.lbl_stat_placanje_1_Name.Text = "x Vrsta plaćanja 1:"
        Me.lbl_stat_placanje_1_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_UKUPNO
        '
        Me.lbl_UKUPNO.AutoEllipsis = True
        Me.lbl_UKUPNO.Font = New System.Drawing.Font("Tahoma", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_UKUPNO.Location = New System.Drawing.Point(304, 521)
        Me.lbl_UKUPNO.Name = "lbl_UKUPNO"
        Me.lbl_UKUPNO.Size = New System.Drawing.Size(347, 62)
        Me.lbl_UKUPNO.TabIndex = 30
        Me.lbl_UKUPNO.Text = "x2.456,67"
        Me.lbl_UKUPNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(7, 3)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(484, 117)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x VISE VRSTA PLACANJA PO JEDNOM RACUNU"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance11
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(541, 592)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance12
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(124, 72)
        Me.UltraButton_Cancel.TabIndex = 38
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.Gray
        Appearance13.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance13
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(95, 592)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance14
        Me.UltraButton_down.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_down.TabIndex = 34
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.ForeColor = System.Drawing.Color.Gray
        Appearance15.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance15
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(180, 592)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance16
        Me.UltraButton_up.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_up.TabIndex = 35
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Keyboard
        '
        Me.UltraButton_Keyboard.AcceptsFocus = False
        Me.UltraButton_Keyboard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = System.Drawing.Color.Gray
        Appearance17.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Keyboard.Appearance = Appearance17
        Me.UltraButton_Keyboard.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Keyboard.ImageSize = New System.Drawing.Size(64, 64)
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(10, 592)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance18
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Keyboard.TabIndex = 33
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_placanje_1_Clear
        '
        Me.btn_placanje_1_Clear.AcceptsFocus = False
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.White
        Appearance19.Image = CType(resources.GetObject("Appearance41.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_placanje_1_Clear.Appearance = Appearance19
        Me.btn_placanje_1_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_placanje_1_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.btn_placanje_1_Clear.Location = New System.Drawing.Point(599, 237)
        Me.btn_placanje_1_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_placanje_1_Clear.Name = "btn_placanje_1_Clear"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_placanje_1_Clear.PressedAppearance = Appearance20
        Me.btn_placanje_1_Clear.Size = New System.Drawing.Size(60, 33)
        Me.btn_placanje_1_Clear.TabIndex = 6
        Me.btn_placanje_1_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_placanje_1_Select
        '
        Me.btn_placanje_1_Select.AcceptsFocus = False
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.ForeColor = System.Drawing.Color.White
        Appearance21.Image = CType(resources.GetObject("Appearance43.Image"), Object)
        Appearance21.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_placanje_1_Select.Appearance = Appearance21
        Me.btn_placanje_1_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_placanje_1_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.btn_placanje_1_Select.Location = New System.Drawing.Point(527, 237)
        Me.btn_placanje_1_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_placanje_1_Select.Name = "btn_placanje_1_Select"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_placanje_1_Select.PressedAppearance = Appearance22
        Me.btn_placanje_1_Select.Size = New System.Drawing.Size(60, 33)
        Me.btn_placanje_1_Select.TabIndex = 5
        Me.btn_placanje_1_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_placanje_2_Clear
        '
        Me.btn_placanje_2_Clear.AcceptsFocus = False
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.ForeColor = System.Drawing.Color.White
        Appearance23.Image = CType(resources.GetObject("Appearance45.Image"), Object)
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_placanje_2_Clear.Appearance = Appearance23
        Me.btn_placanje_2_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_placanje_2_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.btn_placanje_2_Clear.Location = New System.Drawing.Point(599, 337)
        Me.btn_placanje_2_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_placanje_2_Clear.Name = "btn_placanje_2_Clear"
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_placanje_2_Clear.PressedAppearance = Appearance24
        Me.btn_placanje_2_Clear.Size = New System.Drawing.Size(60, 33)
        Me.btn_placanje_2_Clear.TabIndex = 15
        Me.btn_placanje_2_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_placanje_2_Select
        '
        Me.btn_placanje_2_Select.AcceptsFocus = False
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.Image = CType(resources.GetObject("Appearance47.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_placanje_2_Select.Appearance = Appearance25
        Me.btn_placanje_2_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_placanje_2_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.btn_placanje_2_Select.Location = New System.Drawing.Point(527, 337)
        Me.btn_placanje_2_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_placanje_2_Select.Name = "btn_placanje_2_Select"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_placanje_2_Select.PressedAppearance = Appearance26
        Me.btn_placanje_2_Select.Size = New System.Drawing.Size(60, 33)
        Me.btn_placanje_2_Select.TabIndex = 14
        Me.btn_placanje_2_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_placanje_3_Clear
        '
        Me.btn_placanje_3_Clear.AcceptsFocus = False
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.ForeColor = System.Drawing.Color.White
        Appearance27.Image = CType(resources.GetObject("Appearance39.Image"), Object)
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_placanje_3_Clear.Appearance = Appearance27
        Me.btn_placanje_3_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_placanje_3_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.btn_placanje_3_Clear.Location = New System.Drawing.Point(599, 435)
        Me.btn_placanje_3_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_placanje_3_Clear.Name = "btn_placanje_3_Clear"
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_placanje_3_Clear.PressedAppearance = Appearance28
        Me.btn_placanje_3_Clear.Size = New System.Drawing.Size(60, 33)
        Me.btn_placanje_3_Clear.TabIndex = 24
        Me.btn_placanje_3_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_placanje_3_Select
        '
        Me.btn_placanje_3_Select.AcceptsFocus = False
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.ForeColor = System.Drawing.Color.White
        Appearance29.Image = CType(resources.GetObject("Appearance53.Image"), Object)
        Appearance29.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_placanje_3_Select.Appearance = Appearance29
        Me.btn_placanje_3_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_placanje_3_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.btn_placanje_3_Select.Location = New System.Drawing.Point(527, 435)
        Me.btn_placanje_3_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_placanje_3_Select.Name = "btn_placanje_3_Select"
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_placanje_3_Select.PressedAppearance = Appearance30
        Me.btn_placanje_3_Select.Size = New System.Drawing.Size(60, 33)
        Me.btn_placanje_3_Select.TabIndex = 23
        Me.btn_placanje_3_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(497, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(168, 168)
        Me.PictureBox1.TabIndex = 306
        Me.PictureBox1.TabStop = False
        '
        'frm_Djelatnik_OPCIJE_NACINI_PLACANJA_VISE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(672, 674)
        Me.Controls.Add(Me.lbl_placanje_3_cat_ID)
        Me.Controls.Add(Me.lbl_placanje_2_cat_ID)
        Me.Controls.Add(Me.lbl_placanje_1_cat_ID)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btn_Zakljucak)
        Me.Controls.Add(Me.btn_Zakljucak_R)
        Me.Controls.Add(Me.btn_placanje_2_Izacunaj)
        Me.Controls.Add(Me.btn_placanje_1_Izacunaj)
        Me.Controls.Add(Me.btn_placanje_3_Izacunaj)
        Me.Controls.Add(Me.txt_placanje_3_Iznos)
        Me.Controls.Add(Me.lbl_stat_placanje_3_Total)
        Me.Controls.Add(Me.lbl_placanje_3_ID)
        Me.Controls.Add(Me.txt_placanje_3_Name)
        Me.Controls.Add(Me.lbl_stat_placanje_3_Name)
        Me.Controls.Add(Me.txt_placanje_2_Iznos)
        Me.Controls.Add(Me.lbl_stat_placanje_2_Total)
        Me.Controls.Add(Me.lbl_placanje_2_ID)
        Me.Controls.Add(Me.txt_placanje_2_Name)
        Me.Controls.Add(Me.lbl_stat_placanje_2_Name)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_stat_UKUPNO)
        Me.Controls.Add(Me.txt_placanje_1_Iznos)
        Me.Controls.Add(Me.lbl_stat_placanje_1_Total)
        Me.Controls.Add(Me.lbl_placanje_1_ID)
        Me.Controls.Add(Me.txt_placanje_1_Name)
        Me.Controls.Add(Me.lbl_stat_placanje_1_Name)
        Me.Controls.Add(Me.lbl_UKUPNO)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.btn_placanje_3_Clear)
        Me.Controls.Add(Me.btn_placanje_3_Select)
        Me.Controls.Add(Me.btn_placanje_2_Clear)
        Me.Controls.Add(Me.btn_placanje_2_Select)
        Me.Controls.Add(Me.btn_placanje_1_Clear)
        Me.Controls.Add(Me.btn_placanje_1_Select)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.lab_opt_F_1)
        Me.Controls.Add(Me.lab_opt_F_2)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Djelatnik_OPCIJE_NACINI_PLACANJA_VISE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Djelatnik_OPCIJE_NACINI_PLACANJA_VISE"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_placanje_3_cat_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_placanje_2_cat_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_placanje_1_cat_ID As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Zakljucak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Zakljucak_R As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_placanje_2_Izacunaj As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_placanje_1_Izacunaj As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_placanje_3_Izacunaj As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_opt_F_1 As System.Windows.Forms.Label
    Friend WithEvents lab_opt_F_2 As System.Windows.Forms.Label
    Friend WithEvents txt_placanje_3_Iznos As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat_placanje_3_Total As System.Windows.Forms.Label
    Friend WithEvents lbl_placanje_3_ID As System.Windows.Forms.Label
    Friend WithEvents txt_placanje_3_Name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat_placanje_3_Name As System.Windows.Forms.Label
    Friend WithEvents txt_placanje_2_Iznos As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat_placanje_2_Total As System.Windows.Forms.Label
    Friend WithEvents lbl_placanje_2_ID As System.Windows.Forms.Label
    Friend WithEvents txt_placanje_2_Name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat_placanje_2_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_UKUPNO As System.Windows.Forms.Label
    Friend WithEvents txt_placanje_1_Iznos As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat_placanje_1_Total As System.Windows.Forms.Label
    Friend WithEvents lbl_placanje_1_ID As System.Windows.Forms.Label
    Friend WithEvents txt_placanje_1_Name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat_placanje_1_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_UKUPNO As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_placanje_1_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_placanje_1_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_placanje_2_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_placanje_2_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_placanje_3_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_placanje_3_Select As Infragistics.Win.Misc.UltraButton
End Class
