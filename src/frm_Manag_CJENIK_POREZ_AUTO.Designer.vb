<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Manag_CJENIK_POREZ_AUTO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Manag_CJENIK_POREZ_AUTO))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.txt_cur_porez_name = New System.Windows.Forms.TextBox()
        Me.btn_cur_porez_select = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_cur_porez_ID = New System.Windows.Forms.Label()
        Me.lbl_cur_porez_stat = New System.Windows.Forms.Label()
        Me.txt_new_porez_name = New System.Windows.Forms.TextBox()
        Me.btn_new_porez_select = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_new_porez_ID = New System.Windows.Forms.Label()
        Me.lbl_new_porez_stat = New System.Windows.Forms.Label()
        Me.lbl_headline = New System.Windows.Forms.Label()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_F_options_2 = New System.Windows.Forms.Label()
        Me.lbl_F_options_1 = New System.Windows.Forms.Label()
        Me.lbl_cur_porez_POSTOTAK = New System.Windows.Forms.Label()
        Me.lbl_new_porez_POSTOTAK = New System.Windows.Forms.Label()
        Me.lbl_stat_3 = New System.Windows.Forms.Label()
        Me.lbl_stat_1 = New System.Windows.Forms.Label()
        Me.lbl_stat_2 = New System.Windows.Forms.Label()
        Me.txt_izracunavanje = New System.Windows.Forms.TextBox()
        Me.btn_izr_bez_promjene_VPC = New Infragistics.Win.Misc.UltraButton()
        Me.btn_izr_bez_promjene_MPC = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'txt_cur_porez_name
        '
        Me.txt_cur_porez_name.BackColor = System.Drawing.Color.White
        Me.txt_cur_porez_name.ForeColor = System.Drawing.Color.Black
        Me.txt_cur_porez_name.Location = New System.Drawing.Point(237, 166)
        Me.txt_cur_porez_name.MaxLength = 25
        Me.txt_cur_porez_name.Name = "txt_cur_porez_name"
        Me.txt_cur_porez_name.ReadOnly = True
        Me.txt_cur_porez_name.Size = New System.Drawing.Size(263, 30)
        Me.txt_cur_porez_name.TabIndex = 5
        '
        'btn_cur_porez_select
        '
        Me.btn_cur_porez_select.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_cur_porez_select.Appearance = Appearance1
        Me.btn_cur_porez_select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_cur_porez_select.ImageSize = New System.Drawing.Size(24, 24)
        Me.btn_cur_porez_select.Location = New System.Drawing.Point(508, 161)
        Me.btn_cur_porez_select.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_cur_porez_select.Name = "btn_cur_porez_select"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_cur_porez_select.PressedAppearance = Appearance2
        Me.btn_cur_porez_select.Size = New System.Drawing.Size(70, 40)
        Me.btn_cur_porez_select.TabIndex = 6
        Me.btn_cur_porez_select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_cur_porez_ID
        '
        Me.lbl_cur_porez_ID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_cur_porez_ID.Location = New System.Drawing.Point(12, 165)
        Me.lbl_cur_porez_ID.Name = "lbl_cur_porez_ID"
        Me.lbl_cur_porez_ID.Size = New System.Drawing.Size(10, 31)
        Me.lbl_cur_porez_ID.TabIndex = 3
        Me.lbl_cur_porez_ID.Text = "2"
        Me.lbl_cur_porez_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_cur_porez_ID.Visible = False
        '
        'lbl_cur_porez_stat
        '
        Me.lbl_cur_porez_stat.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_cur_porez_stat.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_cur_porez_stat.Location = New System.Drawing.Point(23, 165)
        Me.lbl_cur_porez_stat.Name = "lbl_cur_porez_stat"
        Me.lbl_cur_porez_stat.Size = New System.Drawing.Size(208, 31)
        Me.lbl_cur_porez_stat.TabIndex = 4
        Me.lbl_cur_porez_stat.Text = "xTrenutna PDV grupa:"
        Me.lbl_cur_porez_stat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_new_porez_name
        '
        Me.txt_new_porez_name.BackColor = System.Drawing.Color.White
        Me.txt_new_porez_name.ForeColor = System.Drawing.Color.Black
        Me.txt_new_porez_name.Location = New System.Drawing.Point(237, 222)
        Me.txt_new_porez_name.MaxLength = 25
        Me.txt_new_porez_name.Name = "txt_new_porez_name"
        Me.txt_new_porez_name.ReadOnly = True
        Me.txt_new_porez_name.Size = New System.Drawing.Size(263, 30)
        Me.txt_new_porez_name.TabIndex = 8
        '
        'btn_new_porez_select
        '
        Me.btn_new_porez_select.AcceptsFocus = False
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_new_porez_select.Appearance = Appearance25
        Me.btn_new_porez_select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_new_porez_select.ImageSize = New System.Drawing.Size(24, 24)
        Me.btn_new_porez_select.Location = New System.Drawing.Point(508, 217)
        Me.btn_new_porez_select.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_new_porez_select.Name = "btn_new_porez_select"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_new_porez_select.PressedAppearance = Appearance26
        Me.btn_new_porez_select.Size = New System.Drawing.Size(70, 40)
        Me.btn_new_porez_select.TabIndex = 7
        Me.btn_new_porez_select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_new_porez_ID
        '
        Me.lbl_new_porez_ID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_new_porez_ID.Location = New System.Drawing.Point(12, 221)
        Me.lbl_new_porez_ID.Name = "lbl_new_porez_ID"
        Me.lbl_new_porez_ID.Size = New System.Drawing.Size(10, 31)
        Me.lbl_new_porez_ID.TabIndex = 11
        Me.lbl_new_porez_ID.Text = "2"
        Me.lbl_new_porez_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_new_porez_ID.Visible = False
        '
        'lbl_new_porez_stat
        '
        Me.lbl_new_porez_stat.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_new_porez_stat.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_new_porez_stat.Location = New System.Drawing.Point(23, 221)
        Me.lbl_new_porez_stat.Name = "lbl_new_porez_stat"
        Me.lbl_new_porez_stat.Size = New System.Drawing.Size(208, 31)
        Me.lbl_new_porez_stat.TabIndex = 9
        Me.lbl_new_porez_stat.Text = "xNova PDV grupa:"
        Me.lbl_new_porez_stat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_headline
        '
        Me.lbl_headline.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_headline.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_headline.Location = New System.Drawing.Point(8, 9)
        Me.lbl_headline.Name = "lbl_headline"
        Me.lbl_headline.Size = New System.Drawing.Size(570, 56)
        Me.lbl_headline.TabIndex = 0
        Me.lbl_headline.Text = "x AUTOMATSKA IZMJENA PDV GRUPE"
        Me.lbl_headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_description.Location = New System.Drawing.Point(8, 66)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(570, 87)
        Me.lbl_description.TabIndex = 1
        Me.lbl_description.Text = resources.GetString("lbl_description.Text")
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance3
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(299, 365)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance4
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(280, 72)
        Me.UltraButton_Cancel.TabIndex = 21
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance5
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(8, 365)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance6
        Me.UltraButton_OK.Size = New System.Drawing.Size(280, 72)
        Me.UltraButton_OK.TabIndex = 20
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_F_options_2
        '
        Me.lbl_F_options_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_2.Location = New System.Drawing.Point(0, 416)
        Me.lbl_F_options_2.Name = "lbl_F_options_2"
        Me.lbl_F_options_2.Size = New System.Drawing.Size(588, 29)
        Me.lbl_F_options_2.TabIndex = 18
        Me.lbl_F_options_2.Text = "F3 - Odaberi trenutnu PDV grupu    F6 - Odaberi novu PDV grupu"
        Me.lbl_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_F_options_1
        '
        Me.lbl_F_options_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_1.Location = New System.Drawing.Point(-1, 387)
        Me.lbl_F_options_1.Name = "lbl_F_options_1"
        Me.lbl_F_options_1.Size = New System.Drawing.Size(588, 29)
        Me.lbl_F_options_1.TabIndex = 19
        Me.lbl_F_options_1.Text = "F3 - Odaberi trenutnu PDV grupu    F6 - Odaberi novu PDV grupu"
        Me.lbl_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_cur_porez_POSTOTAK
        '
        Me.lbl_cur_porez_POSTOTAK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_cur_porez_POSTOTAK.Location = New System.Drawing.Point(1, 165)
        Me.lbl_cur_porez_POSTOTAK.Name = "lbl_cur_porez_POSTOTAK"
        Me.lbl_cur_porez_POSTOTAK.Size = New System.Drawing.Size(10, 31)
        Me.lbl_cur_porez_POSTOTAK.TabIndex = 2
        Me.lbl_cur_porez_POSTOTAK.Text = "2"
        Me.lbl_cur_porez_POSTOTAK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_cur_porez_POSTOTAK.Visible = False
        '
        'lbl_new_porez_POSTOTAK
        '
        Me.lbl_new_porez_POSTOTAK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_new_porez_POSTOTAK.Location = New System.Drawing.Point(1, 221)
        Me.lbl_new_porez_POSTOTAK.Name = "lbl_new_porez_POSTOTAK"
        Me.lbl_new_porez_POSTOTAK.Size = New System.Drawing.Size(10, 31)
        Me.lbl_new_porez_POSTOTAK.TabIndex = 10
        Me.lbl_new_porez_POSTOTAK.Text = "2"
        Me.lbl_new_porez_POSTOTAK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_new_porez_POSTOTAK.Visible = False
        '
        'lbl_stat_3
        '
        Me.lbl_stat_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_3.Location = New System.Drawing.Point(23, 273)
        Me.lbl_stat_3.Name = "lbl_stat_3"
        Me.lbl_stat_3.Size = New System.Drawing.Size(208, 31)
        Me.lbl_stat_3.TabIndex = 12
        Me.lbl_stat_3.Text = "xNacin izracunavanja:"
        Me.lbl_stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_1
        '
        Me.lbl_stat_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1.Location = New System.Drawing.Point(30, 307)
        Me.lbl_stat_1.Name = "lbl_stat_1"
        Me.lbl_stat_1.Size = New System.Drawing.Size(218, 20)
        Me.lbl_stat_1.TabIndex = 16
        Me.lbl_stat_1.Text = "x1 - Bez promjene MPC cijene"
        Me.lbl_stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_2
        '
        Me.lbl_stat_2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2.Location = New System.Drawing.Point(30, 328)
        Me.lbl_stat_2.Name = "lbl_stat_2"
        Me.lbl_stat_2.Size = New System.Drawing.Size(218, 20)
        Me.lbl_stat_2.TabIndex = 17
        Me.lbl_stat_2.Text = "x2 - Bez promjene VPC cijene"
        Me.lbl_stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_izracunavanje
        '
        Me.txt_izracunavanje.BackColor = System.Drawing.Color.White
        Me.txt_izracunavanje.ForeColor = System.Drawing.Color.Black
        Me.txt_izracunavanje.Location = New System.Drawing.Point(237, 274)
        Me.txt_izracunavanje.MaxLength = 1
        Me.txt_izracunavanje.Name = "txt_izracunavanje"
        Me.txt_izracunavanje.Size = New System.Drawing.Size(51, 30)
        Me.txt_izracunavanje.TabIndex = 13
        Me.txt_izracunavanje.Text = "1"
        '
        'btn_izr_bez_promjene_VPC
        '
        Me.btn_izr_bez_promjene_VPC.AcceptsFocus = False
        Me.btn_izr_bez_promjene_VPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_izr_bez_promjene_VPC.Appearance = Appearance7
        Me.btn_izr_bez_promjene_VPC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_izr_bez_promjene_VPC.Location = New System.Drawing.Point(452, 271)
        Me.btn_izr_bez_promjene_VPC.Name = "btn_izr_bez_promjene_VPC"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_izr_bez_promjene_VPC.PressedAppearance = Appearance8
        Me.btn_izr_bez_promjene_VPC.Size = New System.Drawing.Size(126, 55)
        Me.btn_izr_bez_promjene_VPC.TabIndex = 14
        Me.btn_izr_bez_promjene_VPC.Text = "x2 - Bez promjene VPC cijene"
        Me.btn_izr_bez_promjene_VPC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_izr_bez_promjene_MPC
        '
        Me.btn_izr_bez_promjene_MPC.AcceptsFocus = False
        Me.btn_izr_bez_promjene_MPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_izr_bez_promjene_MPC.Appearance = Appearance9
        Me.btn_izr_bez_promjene_MPC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_izr_bez_promjene_MPC.Location = New System.Drawing.Point(316, 271)
        Me.btn_izr_bez_promjene_MPC.Name = "btn_izr_bez_promjene_MPC"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_izr_bez_promjene_MPC.PressedAppearance = Appearance10
        Me.btn_izr_bez_promjene_MPC.Size = New System.Drawing.Size(126, 55)
        Me.btn_izr_bez_promjene_MPC.TabIndex = 15
        Me.btn_izr_bez_promjene_MPC.Text = "x1 - Bez promjene MPC cijene"
        Me.btn_izr_bez_promjene_MPC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Manag_CJENIK_POREZ_AUTO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(586, 445)
        Me.Controls.Add(Me.btn_izr_bez_promjene_MPC)
        Me.Controls.Add(Me.btn_izr_bez_promjene_VPC)
        Me.Controls.Add(Me.txt_izracunavanje)
        Me.Controls.Add(Me.lbl_stat_2)
        Me.Controls.Add(Me.lbl_stat_1)
        Me.Controls.Add(Me.lbl_stat_3)
        Me.Controls.Add(Me.lbl_new_porez_POSTOTAK)
        Me.Controls.Add(Me.lbl_cur_porez_POSTOTAK)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.lbl_F_options_1)
        Me.Controls.Add(Me.lbl_F_options_2)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_headline)
        Me.Controls.Add(Me.txt_new_porez_name)
        Me.Controls.Add(Me.btn_new_porez_select)
        Me.Controls.Add(Me.lbl_new_porez_ID)
        Me.Controls.Add(Me.lbl_new_porez_stat)
        Me.Controls.Add(Me.txt_cur_porez_name)
        Me.Controls.Add(Me.btn_cur_porez_select)
        Me.Controls.Add(Me.lbl_cur_porez_ID)
        Me.Controls.Add(Me.lbl_cur_porez_stat)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Manag_CJENIK_POREZ_AUTO"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Manag_CJENIK_POREZ_AUTO"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txt_cur_porez_name As Windows.Forms.TextBox
    Friend WithEvents btn_cur_porez_select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_cur_porez_ID As Windows.Forms.Label
    Friend WithEvents lbl_cur_porez_stat As Windows.Forms.Label
    Friend WithEvents txt_new_porez_name As Windows.Forms.TextBox
    Friend WithEvents btn_new_porez_select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_new_porez_ID As Windows.Forms.Label
    Friend WithEvents lbl_new_porez_stat As Windows.Forms.Label
    Private WithEvents lbl_headline As Windows.Forms.Label
    Friend WithEvents lbl_description As Windows.Forms.Label
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_F_options_2 As Windows.Forms.Label
    Friend WithEvents lbl_F_options_1 As Windows.Forms.Label
    Friend WithEvents lbl_cur_porez_POSTOTAK As Windows.Forms.Label
    Friend WithEvents lbl_new_porez_POSTOTAK As Windows.Forms.Label
    Friend WithEvents lbl_stat_3 As Windows.Forms.Label
    Friend WithEvents lbl_stat_1 As Windows.Forms.Label
    Friend WithEvents lbl_stat_2 As Windows.Forms.Label
    Friend WithEvents txt_izracunavanje As Windows.Forms.TextBox
    Friend WithEvents btn_izr_bez_promjene_VPC As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_izr_bez_promjene_MPC As Infragistics.Win.Misc.UltraButton
End Class
