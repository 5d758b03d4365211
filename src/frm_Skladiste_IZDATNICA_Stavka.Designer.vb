<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Skladiste_IZDATNICA_Stavka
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
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Skladiste_IZDATNICA_Stavka))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.GroupBox_Kolicina = New System.Windows.Forms.GroupBox()
        Me.txt_kol_kolicina = New System.Windows.Forms.TextBox()
        Me.lbl_stat_3_1 = New System.Windows.Forms.Label()
        Me.lbl_kol_kolicina = New System.Windows.Forms.Label()
        Me.GroupBox_Artikal = New System.Windows.Forms.GroupBox()
        Me.lbl_stat_1_3 = New System.Windows.Forms.Label()
        Me.lbl_artikal_grupa = New System.Windows.Forms.Label()
        Me.lbl_stat_1_1 = New System.Windows.Forms.Label()
        Me.lbl_stat_1_2 = New System.Windows.Forms.Label()
        Me.lbl_artikal_naziv = New System.Windows.Forms.Label()
        Me.lbl_artikal_jmj = New System.Windows.Forms.Label()
        Me.lbl_F_options = New System.Windows.Forms.Label()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_pdv_id = New System.Windows.Forms.Label()
        Me.lbl_pdv_postotak = New System.Windows.Forms.Label()
        Me.lbl_stat_2_3 = New System.Windows.Forms.Label()
        Me.lbl_pdv_name = New System.Windows.Forms.Label()
        Me.lbl_stat_2_1 = New System.Windows.Forms.Label()
        Me.lbl_nab_cijena = New System.Windows.Forms.Label()
        Me.GroupBox_Nabava = New System.Windows.Forms.GroupBox()
        Me.lbl_stat_2_5 = New System.Windows.Forms.Label()
        Me.lbl_pov_naknada = New System.Windows.Forms.Label()
        Me.lbl_stat_2_4 = New System.Windows.Forms.Label()
        Me.lbl_mpc = New System.Windows.Forms.Label()
        Me.lbl_stat_2_2 = New System.Windows.Forms.Label()
        Me.lbl_vpc = New System.Windows.Forms.Label()
        Me.GroupBox_Ukupno = New System.Windows.Forms.GroupBox()
        Me.lbl_stat_4_5 = New System.Windows.Forms.Label()
        Me.lbl_uk_pov_naknada = New System.Windows.Forms.Label()
        Me.lbl_stat_4_4 = New System.Windows.Forms.Label()
        Me.lbl_uk_mpc = New System.Windows.Forms.Label()
        Me.lbl_stat_4_3 = New System.Windows.Forms.Label()
        Me.lbl_uk_pdv = New System.Windows.Forms.Label()
        Me.lbl_stat_4_2 = New System.Windows.Forms.Label()
        Me.lbl_uk_vpc = New System.Windows.Forms.Label()
        Me.lbl_stat_4_1 = New System.Windows.Forms.Label()
        Me.lbl_uk_nab_cijena = New System.Windows.Forms.Label()
        Me.GroupBox_Kolicina.SuspendLayout()
        Me.GroupBox_Artikal.SuspendLayout()
        Me.GroupBox_Nabava.SuspendLayout()
        Me.GroupBox_Ukupno.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox_Kolicina
        '
        Me.GroupBox_Kolicina.Controls.Add(Me.txt_kol_kolicina)
        Me.GroupBox_Kolicina.Controls.Add(Me.lbl_stat_3_1)
        Me.GroupBox_Kolicina.Controls.Add(Me.lbl_kol_kolicina)
        Me.GroupBox_Kolicina.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Kolicina.Location = New System.Drawing.Point(8, 293)
        Me.GroupBox_Kolicina.Name = "GroupBox_Kolicina"
        Me.GroupBox_Kolicina.Size = New System.Drawing.Size(444, 60)
        Me.GroupBox_Kolicina.TabIndex = 2
        Me.GroupBox_Kolicina.TabStop = False
        Me.GroupBox_Kolicina.Text = "x Podaci kolicini"
        '
        'txt_kol_kolicina
        '
        Me.txt_kol_kolicina.BackColor = System.Drawing.Color.White
        Me.txt_kol_kolicina.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_kol_kolicina.ForeColor = System.Drawing.Color.Black
        Me.txt_kol_kolicina.Location = New System.Drawing.Point(274, 20)
        Me.txt_kol_kolicina.Name = "txt_kol_kolicina"
        Me.txt_kol_kolicina.Size = New System.Drawing.Size(157, 30)
        Me.txt_kol_kolicina.TabIndex = 2
        Me.txt_kol_kolicina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_stat_3_1
        '
        Me.lbl_stat_3_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_3_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_3_1.Location = New System.Drawing.Point(10, 22)
        Me.lbl_stat_3_1.Name = "lbl_stat_3_1"
        Me.lbl_stat_3_1.Size = New System.Drawing.Size(260, 28)
        Me.lbl_stat_3_1.TabIndex = 0
        Me.lbl_stat_3_1.Text = "x Količina artikla:"
        Me.lbl_stat_3_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_kol_kolicina
        '
        Me.lbl_kol_kolicina.AutoEllipsis = True
        Me.lbl_kol_kolicina.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kol_kolicina.ForeColor = System.Drawing.Color.White
        Me.lbl_kol_kolicina.Location = New System.Drawing.Point(271, 22)
        Me.lbl_kol_kolicina.Name = "lbl_kol_kolicina"
        Me.lbl_kol_kolicina.Size = New System.Drawing.Size(160, 28)
        Me.lbl_kol_kolicina.TabIndex = 1
        Me.lbl_kol_kolicina.Text = "40,90"
        Me.lbl_kol_kolicina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox_Artikal
        '
        Me.GroupBox_Artikal.Controls.Add(Me.lbl_stat_1_3)
        Me.GroupBox_Artikal.Controls.Add(Me.lbl_artikal_grupa)
        Me.GroupBox_Artikal.Controls.Add(Me.lbl_stat_1_1)
        Me.GroupBox_Artikal.Controls.Add(Me.lbl_stat_1_2)
        Me.GroupBox_Artikal.Controls.Add(Me.lbl_artikal_naziv)
        Me.GroupBox_Artikal.Controls.Add(Me.lbl_artikal_jmj)
        Me.GroupBox_Artikal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Artikal.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox_Artikal.Name = "GroupBox_Artikal"
        Me.GroupBox_Artikal.Size = New System.Drawing.Size(444, 106)
        Me.GroupBox_Artikal.TabIndex = 0
        Me.GroupBox_Artikal.TabStop = False
        Me.GroupBox_Artikal.Text = "x Podaci o artiklu"
        '
        'lbl_stat_1_3
        '
        Me.lbl_stat_1_3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1_3.Location = New System.Drawing.Point(145, 80)
        Me.lbl_stat_1_3.Name = "lbl_stat_1_3"
        Me.lbl_stat_1_3.Size = New System.Drawing.Size(76, 20)
        Me.lbl_stat_1_3.TabIndex = 4
        Me.lbl_stat_1_3.Text = "x Grupa:"
        Me.lbl_stat_1_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_artikal_grupa
        '
        Me.lbl_artikal_grupa.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_grupa.ForeColor = System.Drawing.Color.White
        Me.lbl_artikal_grupa.Location = New System.Drawing.Point(222, 80)
        Me.lbl_artikal_grupa.Name = "lbl_artikal_grupa"
        Me.lbl_artikal_grupa.Size = New System.Drawing.Size(215, 20)
        Me.lbl_artikal_grupa.TabIndex = 5
        Me.lbl_artikal_grupa.Text = "kg"
        Me.lbl_artikal_grupa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_1_1
        '
        Me.lbl_stat_1_1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1_1.Location = New System.Drawing.Point(9, 21)
        Me.lbl_stat_1_1.Name = "lbl_stat_1_1"
        Me.lbl_stat_1_1.Size = New System.Drawing.Size(428, 20)
        Me.lbl_stat_1_1.TabIndex = 0
        Me.lbl_stat_1_1.Text = "x Naziv artikla:"
        Me.lbl_stat_1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat_1_2
        '
        Me.lbl_stat_1_2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1_2.Location = New System.Drawing.Point(9, 80)
        Me.lbl_stat_1_2.Name = "lbl_stat_1_2"
        Me.lbl_stat_1_2.Size = New System.Drawing.Size(65, 20)
        Me.lbl_stat_1_2.TabIndex = 2
        Me.lbl_stat_1_2.Text = "x JMJ:"
        Me.lbl_stat_1_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_artikal_naziv
        '
        Me.lbl_artikal_naziv.AutoEllipsis = True
        Me.lbl_artikal_naziv.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_naziv.ForeColor = System.Drawing.Color.White
        Me.lbl_artikal_naziv.Location = New System.Drawing.Point(9, 42)
        Me.lbl_artikal_naziv.Name = "lbl_artikal_naziv"
        Me.lbl_artikal_naziv.Size = New System.Drawing.Size(428, 37)
        Me.lbl_artikal_naziv.TabIndex = 1
        Me.lbl_artikal_naziv.Text = "x Naziv artikla"
        Me.lbl_artikal_naziv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_artikal_jmj
        '
        Me.lbl_artikal_jmj.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_jmj.ForeColor = System.Drawing.Color.White
        Me.lbl_artikal_jmj.Location = New System.Drawing.Point(75, 80)
        Me.lbl_artikal_jmj.Name = "lbl_artikal_jmj"
        Me.lbl_artikal_jmj.Size = New System.Drawing.Size(69, 20)
        Me.lbl_artikal_jmj.TabIndex = 3
        Me.lbl_artikal_jmj.Text = "kg"
        Me.lbl_artikal_jmj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_F_options
        '
        Me.lbl_F_options.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options.Location = New System.Drawing.Point(0, 591)
        Me.lbl_F_options.Name = "lbl_F_options"
        Me.lbl_F_options.Size = New System.Drawing.Size(462, 26)
        Me.lbl_F_options.TabIndex = 4
        Me.lbl_F_options.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.Gray
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance5
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(99, 540)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance6
        Me.UltraButton_down.Size = New System.Drawing.Size(84, 72)
        Me.UltraButton_down.TabIndex = 6
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Gray
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance7
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(189, 540)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance8
        Me.UltraButton_up.Size = New System.Drawing.Size(84, 72)
        Me.UltraButton_up.TabIndex = 7
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Keyboard
        '
        Me.UltraButton_Keyboard.AcceptsFocus = False
        Me.UltraButton_Keyboard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Gray
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Keyboard.Appearance = Appearance9
        Me.UltraButton_Keyboard.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Keyboard.ImageSize = New System.Drawing.Size(64, 64)
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(9, 540)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance10
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(84, 72)
        Me.UltraButton_Keyboard.TabIndex = 5
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance11
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(369, 540)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance12
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(84, 72)
        Me.UltraButton_Cancel.TabIndex = 9
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.ForeColor = System.Drawing.Color.White
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance13
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(279, 540)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance14
        Me.UltraButton_OK.Size = New System.Drawing.Size(84, 72)
        Me.UltraButton_OK.TabIndex = 8
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_pdv_id
        '
        Me.lbl_pdv_id.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_pdv_id.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_pdv_id.Location = New System.Drawing.Point(233, 109)
        Me.lbl_pdv_id.Name = "lbl_pdv_id"
        Me.lbl_pdv_id.Size = New System.Drawing.Size(19, 28)
        Me.lbl_pdv_id.TabIndex = 5
        Me.lbl_pdv_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_pdv_id.Visible = False
        '
        'lbl_pdv_postotak
        '
        Me.lbl_pdv_postotak.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_pdv_postotak.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_pdv_postotak.Location = New System.Drawing.Point(253, 109)
        Me.lbl_pdv_postotak.Name = "lbl_pdv_postotak"
        Me.lbl_pdv_postotak.Size = New System.Drawing.Size(17, 28)
        Me.lbl_pdv_postotak.TabIndex = 6
        Me.lbl_pdv_postotak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_pdv_postotak.Visible = False
        '
        'lbl_stat_2_3
        '
        Me.lbl_stat_2_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2_3.Location = New System.Drawing.Point(10, 109)
        Me.lbl_stat_2_3.Name = "lbl_stat_2_3"
        Me.lbl_stat_2_3.Size = New System.Drawing.Size(220, 28)
        Me.lbl_stat_2_3.TabIndex = 4
        Me.lbl_stat_2_3.Text = "x pdv grupa:"
        Me.lbl_stat_2_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_pdv_name
        '
        Me.lbl_pdv_name.AutoEllipsis = True
        Me.lbl_pdv_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_pdv_name.ForeColor = System.Drawing.Color.White
        Me.lbl_pdv_name.Location = New System.Drawing.Point(271, 109)
        Me.lbl_pdv_name.Name = "lbl_pdv_name"
        Me.lbl_pdv_name.Size = New System.Drawing.Size(160, 28)
        Me.lbl_pdv_name.TabIndex = 7
        Me.lbl_pdv_name.Text = "x Naziv PDV grupe"
        Me.lbl_pdv_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_2_1
        '
        Me.lbl_stat_2_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2_1.Location = New System.Drawing.Point(10, 22)
        Me.lbl_stat_2_1.Name = "lbl_stat_2_1"
        Me.lbl_stat_2_1.Size = New System.Drawing.Size(260, 28)
        Me.lbl_stat_2_1.TabIndex = 0
        Me.lbl_stat_2_1.Text = "x Pr. nab. VPC:"
        Me.lbl_stat_2_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nab_cijena
        '
        Me.lbl_nab_cijena.AutoEllipsis = True
        Me.lbl_nab_cijena.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nab_cijena.ForeColor = System.Drawing.Color.White
        Me.lbl_nab_cijena.Location = New System.Drawing.Point(271, 22)
        Me.lbl_nab_cijena.Name = "lbl_nab_cijena"
        Me.lbl_nab_cijena.Size = New System.Drawing.Size(160, 28)
        Me.lbl_nab_cijena.TabIndex = 1
        Me.lbl_nab_cijena.Text = "334.567,56"
        Me.lbl_nab_cijena.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox_Nabava
        '
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_stat_2_5)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_pov_naknada)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_stat_2_1)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_nab_cijena)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_stat_2_4)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_mpc)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_stat_2_2)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_vpc)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_stat_2_3)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_pdv_name)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_pdv_id)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_pdv_postotak)
        Me.GroupBox_Nabava.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Nabava.Location = New System.Drawing.Point(8, 116)
        Me.GroupBox_Nabava.Name = "GroupBox_Nabava"
        Me.GroupBox_Nabava.Size = New System.Drawing.Size(444, 173)
        Me.GroupBox_Nabava.TabIndex = 1
        Me.GroupBox_Nabava.TabStop = False
        Me.GroupBox_Nabava.Text = "x Podaci o nabavi i prodaji"
        '
        'lbl_stat_2_5
        '
        Me.lbl_stat_2_5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2_5.Location = New System.Drawing.Point(10, 51)
        Me.lbl_stat_2_5.Name = "lbl_stat_2_5"
        Me.lbl_stat_2_5.Size = New System.Drawing.Size(260, 28)
        Me.lbl_stat_2_5.TabIndex = 12
        Me.lbl_stat_2_5.Text = "x Povratna naknada:"
        Me.lbl_stat_2_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_pov_naknada
        '
        Me.lbl_pov_naknada.AutoEllipsis = True
        Me.lbl_pov_naknada.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_pov_naknada.ForeColor = System.Drawing.Color.White
        Me.lbl_pov_naknada.Location = New System.Drawing.Point(271, 51)
        Me.lbl_pov_naknada.Name = "lbl_pov_naknada"
        Me.lbl_pov_naknada.Size = New System.Drawing.Size(160, 28)
        Me.lbl_pov_naknada.TabIndex = 13
        Me.lbl_pov_naknada.Text = "334.567,56"
        Me.lbl_pov_naknada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_2_4
        '
        Me.lbl_stat_2_4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2_4.Location = New System.Drawing.Point(10, 138)
        Me.lbl_stat_2_4.Name = "lbl_stat_2_4"
        Me.lbl_stat_2_4.Size = New System.Drawing.Size(260, 28)
        Me.lbl_stat_2_4.TabIndex = 8
        Me.lbl_stat_2_4.Text = "x MPC cijena:"
        Me.lbl_stat_2_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_mpc
        '
        Me.lbl_mpc.AutoEllipsis = True
        Me.lbl_mpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_mpc.ForeColor = System.Drawing.Color.White
        Me.lbl_mpc.Location = New System.Drawing.Point(271, 138)
        Me.lbl_mpc.Name = "lbl_mpc"
        Me.lbl_mpc.Size = New System.Drawing.Size(160, 28)
        Me.lbl_mpc.TabIndex = 9
        Me.lbl_mpc.Text = "334.567,56"
        Me.lbl_mpc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_2_2
        '
        Me.lbl_stat_2_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2_2.Location = New System.Drawing.Point(10, 80)
        Me.lbl_stat_2_2.Name = "lbl_stat_2_2"
        Me.lbl_stat_2_2.Size = New System.Drawing.Size(260, 28)
        Me.lbl_stat_2_2.TabIndex = 2
        Me.lbl_stat_2_2.Text = "x VPC cijena:"
        Me.lbl_stat_2_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_vpc
        '
        Me.lbl_vpc.AutoEllipsis = True
        Me.lbl_vpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_vpc.ForeColor = System.Drawing.Color.White
        Me.lbl_vpc.Location = New System.Drawing.Point(271, 80)
        Me.lbl_vpc.Name = "lbl_vpc"
        Me.lbl_vpc.Size = New System.Drawing.Size(160, 28)
        Me.lbl_vpc.TabIndex = 3
        Me.lbl_vpc.Text = "334.567,56"
        Me.lbl_vpc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox_Ukupno
        '
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_stat_4_5)
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_uk_pov_naknada)
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_stat_4_4)
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_uk_mpc)
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_stat_4_3)
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_uk_pdv)
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_stat_4_2)
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_uk_vpc)
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_stat_4_1)
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_uk_nab_cijena)
        Me.GroupBox_Ukupno.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Ukupno.Location = New System.Drawing.Point(8, 357)
        Me.GroupBox_Ukupno.Name = "GroupBox_Ukupno"
        Me.GroupBox_Ukupno.Size = New System.Drawing.Size(444, 174)
        Me.GroupBox_Ukupno.TabIndex = 3
        Me.GroupBox_Ukupno.TabStop = False
        Me.GroupBox_Ukupno.Text = "x Ukupne vrijednosti"
        '
        'lbl_stat_4_5
        '
        Me.lbl_stat_4_5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_4_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_4_5.Location = New System.Drawing.Point(10, 51)
        Me.lbl_stat_4_5.Name = "lbl_stat_4_5"
        Me.lbl_stat_4_5.Size = New System.Drawing.Size(260, 28)
        Me.lbl_stat_4_5.TabIndex = 10
        Me.lbl_stat_4_5.Text = "x Uk. povratna naknada:"
        Me.lbl_stat_4_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_uk_pov_naknada
        '
        Me.lbl_uk_pov_naknada.AutoEllipsis = True
        Me.lbl_uk_pov_naknada.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_pov_naknada.ForeColor = System.Drawing.Color.White
        Me.lbl_uk_pov_naknada.Location = New System.Drawing.Point(271, 51)
        Me.lbl_uk_pov_naknada.Name = "lbl_uk_pov_naknada"
        Me.lbl_uk_pov_naknada.Size = New System.Drawing.Size(160, 28)
        Me.lbl_uk_pov_naknada.TabIndex = 11
        Me.lbl_uk_pov_naknada.Text = "334.567,56"
        Me.lbl_uk_pov_naknada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_4_4
        '
        Me.lbl_stat_4_4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_4_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_4_4.Location = New System.Drawing.Point(10, 138)
        Me.lbl_stat_4_4.Name = "lbl_stat_4_4"
        Me.lbl_stat_4_4.Size = New System.Drawing.Size(260, 28)
        Me.lbl_stat_4_4.TabIndex = 6
        Me.lbl_stat_4_4.Text = "x Uk. MPC:"
        Me.lbl_stat_4_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_uk_mpc
        '
        Me.lbl_uk_mpc.AutoEllipsis = True
        Me.lbl_uk_mpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_mpc.ForeColor = System.Drawing.Color.White
        Me.lbl_uk_mpc.Location = New System.Drawing.Point(271, 138)
        Me.lbl_uk_mpc.Name = "lbl_uk_mpc"
        Me.lbl_uk_mpc.Size = New System.Drawing.Size(160, 28)
        Me.lbl_uk_mpc.TabIndex = 7
        Me.lbl_uk_mpc.Text = "334.567,56"
        Me.lbl_uk_mpc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_4_3
        '
        Me.lbl_stat_4_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_4_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_4_3.Location = New System.Drawing.Point(10, 109)
        Me.lbl_stat_4_3.Name = "lbl_stat_4_3"
        Me.lbl_stat_4_3.Size = New System.Drawing.Size(260, 28)
        Me.lbl_stat_4_3.TabIndex = 4
        Me.lbl_stat_4_3.Text = "x Uk. PDV:"
        Me.lbl_stat_4_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_uk_pdv
        '
        Me.lbl_uk_pdv.AutoEllipsis = True
        Me.lbl_uk_pdv.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_pdv.ForeColor = System.Drawing.Color.White
        Me.lbl_uk_pdv.Location = New System.Drawing.Point(271, 109)
        Me.lbl_uk_pdv.Name = "lbl_uk_pdv"
        Me.lbl_uk_pdv.Size = New System.Drawing.Size(160, 28)
        Me.lbl_uk_pdv.TabIndex = 5
        Me.lbl_uk_pdv.Text = "334.567,56"
        Me.lbl_uk_pdv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_4_2
        '
        Me.lbl_stat_4_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_4_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_4_2.Location = New System.Drawing.Point(10, 80)
        Me.lbl_stat_4_2.Name = "lbl_stat_4_2"
        Me.lbl_stat_4_2.Size = New System.Drawing.Size(260, 28)
        Me.lbl_stat_4_2.TabIndex = 2
        Me.lbl_stat_4_2.Text = "x Uk. VPC:"
        Me.lbl_stat_4_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_uk_vpc
        '
        Me.lbl_uk_vpc.AutoEllipsis = True
        Me.lbl_uk_vpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_vpc.ForeColor = System.Drawing.Color.White
        Me.lbl_uk_vpc.Location = New System.Drawing.Point(271, 80)
        Me.lbl_uk_vpc.Name = "lbl_uk_vpc"
        Me.lbl_uk_vpc.Size = New System.Drawing.Size(160, 28)
        Me.lbl_uk_vpc.TabIndex = 3
        Me.lbl_uk_vpc.Text = "334.567,56"
        Me.lbl_uk_vpc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_4_1
        '
        Me.lbl_stat_4_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_4_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_4_1.Location = New System.Drawing.Point(10, 22)
        Me.lbl_stat_4_1.Name = "lbl_stat_4_1"
        Me.lbl_stat_4_1.Size = New System.Drawing.Size(260, 28)
        Me.lbl_stat_4_1.TabIndex = 0
        Me.lbl_stat_4_1.Text = "x Uk. po nab. vrijednosti:"
        Me.lbl_stat_4_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_uk_nab_cijena
        '
        Me.lbl_uk_nab_cijena.AutoEllipsis = True
        Me.lbl_uk_nab_cijena.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_nab_cijena.ForeColor = System.Drawing.Color.White
        Me.lbl_uk_nab_cijena.Location = New System.Drawing.Point(271, 22)
        Me.lbl_uk_nab_cijena.Name = "lbl_uk_nab_cijena"
        Me.lbl_uk_nab_cijena.Size = New System.Drawing.Size(160, 28)
        Me.lbl_uk_nab_cijena.TabIndex = 1
        Me.lbl_uk_nab_cijena.Text = "334.567,56"
        Me.lbl_uk_nab_cijena.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_Skladiste_IZDATNICA_Stavka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(460, 619)
        Me.Controls.Add(Me.GroupBox_Ukupno)
        Me.Controls.Add(Me.GroupBox_Nabava)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.lbl_F_options)
        Me.Controls.Add(Me.GroupBox_Kolicina)
        Me.Controls.Add(Me.GroupBox_Artikal)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Skladiste_IZDATNICA_Stavka"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Skladiste_IZDATNICA_Stavka"
        Me.GroupBox_Kolicina.ResumeLayout(False)
        Me.GroupBox_Kolicina.PerformLayout()
        Me.GroupBox_Artikal.ResumeLayout(False)
        Me.GroupBox_Nabava.ResumeLayout(False)
        Me.GroupBox_Ukupno.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox_Kolicina As System.Windows.Forms.GroupBox
    Friend WithEvents txt_kol_kolicina As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat_3_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_kol_kolicina As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Artikal As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_stat_1_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_grupa As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_1_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_naziv As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_jmj As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options As System.Windows.Forms.Label
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_pdv_id As System.Windows.Forms.Label
    Friend WithEvents lbl_pdv_postotak As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_pdv_name As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_nab_cijena As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Nabava As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_stat_2_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_mpc As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_vpc As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Ukupno As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_stat_4_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_uk_nab_cijena As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_uk_mpc As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_uk_pdv As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_uk_vpc As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_uk_pov_naknada As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_pov_naknada As System.Windows.Forms.Label
End Class
