<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Skladiste_INVENTURA_Stavka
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
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Skladiste_INVENTURA_Stavka))
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.GroupBox_Kolicine = New System.Windows.Forms.GroupBox()
        Me.lbl_stat_3_2 = New System.Windows.Forms.Label()
        Me.lbl_stat_3_3 = New System.Windows.Forms.Label()
        Me.lbl_stat_3_1 = New System.Windows.Forms.Label()
        Me.lbl_stanje_prema_blagajni = New System.Windows.Forms.Label()
        Me.txt_stanje_zateceno = New System.Windows.Forms.TextBox()
        Me.lbl_stanje_razlika = New System.Windows.Forms.Label()
        Me.lbl_F_options = New System.Windows.Forms.Label()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox_Nabava = New System.Windows.Forms.GroupBox()
        Me.lbl_stat_2_5 = New System.Windows.Forms.Label()
        Me.lbl_pov_naknada = New System.Windows.Forms.Label()
        Me.lbl_stat_2_1 = New System.Windows.Forms.Label()
        Me.lbl_nab_cijena = New System.Windows.Forms.Label()
        Me.lbl_stat_2_4 = New System.Windows.Forms.Label()
        Me.lbl_mpc = New System.Windows.Forms.Label()
        Me.lbl_stat_2_2 = New System.Windows.Forms.Label()
        Me.lbl_vpc = New System.Windows.Forms.Label()
        Me.lbl_stat_2_3 = New System.Windows.Forms.Label()
        Me.lbl_pdv_name = New System.Windows.Forms.Label()
        Me.lbl_pdv_id = New System.Windows.Forms.Label()
        Me.lbl_pdv_postotak = New System.Windows.Forms.Label()
        Me.GroupBox_Ukupno_Razlike = New System.Windows.Forms.GroupBox()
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
        Me.GroupBox_Artikal = New System.Windows.Forms.GroupBox()
        Me.lbl_stat_1_3 = New System.Windows.Forms.Label()
        Me.lbl_artikal_grupa = New System.Windows.Forms.Label()
        Me.lbl_stat_1_1 = New System.Windows.Forms.Label()
        Me.lbl_stat_1_2 = New System.Windows.Forms.Label()
        Me.lbl_artikal_naziv = New System.Windows.Forms.Label()
        Me.lbl_artikal_jmj = New System.Windows.Forms.Label()
        Me.GroupBox_Ukupno_Zateceno = New System.Windows.Forms.GroupBox()
        Me.lbl_stat_5_5 = New System.Windows.Forms.Label()
        Me.lbl_zat_uk_pov_naknada = New System.Windows.Forms.Label()
        Me.lbl_stat_5_4 = New System.Windows.Forms.Label()
        Me.lbl_zat_uk_mpc = New System.Windows.Forms.Label()
        Me.lbl_stat_5_3 = New System.Windows.Forms.Label()
        Me.lbl_zat_uk_pdv = New System.Windows.Forms.Label()
        Me.lbl_stat_5_2 = New System.Windows.Forms.Label()
        Me.lbl_zat_uk_vpc = New System.Windows.Forms.Label()
        Me.lbl_stat_5_1 = New System.Windows.Forms.Label()
        Me.lbl_zat_uk_nab_cijena = New System.Windows.Forms.Label()
        Me.GroupBox_Kolicine.SuspendLayout()
        Me.GroupBox_Nabava.SuspendLayout()
        Me.GroupBox_Ukupno_Razlike.SuspendLayout()
        Me.GroupBox_Artikal.SuspendLayout()
        Me.GroupBox_Ukupno_Zateceno.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox_Kolicine
        '
        Me.GroupBox_Kolicine.Controls.Add(Me.lbl_stat_3_2)
        Me.GroupBox_Kolicine.Controls.Add(Me.lbl_stat_3_3)
        Me.GroupBox_Kolicine.Controls.Add(Me.lbl_stat_3_1)
        Me.GroupBox_Kolicine.Controls.Add(Me.lbl_stanje_prema_blagajni)
        Me.GroupBox_Kolicine.Controls.Add(Me.txt_stanje_zateceno)
        Me.GroupBox_Kolicine.Controls.Add(Me.lbl_stanje_razlika)
        Me.GroupBox_Kolicine.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Kolicine.Location = New System.Drawing.Point(8, 212)
        Me.GroupBox_Kolicine.Name = "GroupBox_Kolicine"
        Me.GroupBox_Kolicine.Size = New System.Drawing.Size(704, 91)
        Me.GroupBox_Kolicine.TabIndex = 2
        Me.GroupBox_Kolicine.TabStop = False
        Me.GroupBox_Kolicine.Text = "x Podaci o stanju"
        '
        'lbl_stat_3_2
        '
        Me.lbl_stat_3_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_3_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_3_2.Location = New System.Drawing.Point(412, 22)
        Me.lbl_stat_3_2.Name = "lbl_stat_3_2"
        Me.lbl_stat_3_2.Size = New System.Drawing.Size(260, 28)
        Me.lbl_stat_3_2.TabIndex = 4
        Me.lbl_stat_3_2.Text = "x zateceno stanje:"
        Me.lbl_stat_3_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_3_3
        '
        Me.lbl_stat_3_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_3_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_3_3.Location = New System.Drawing.Point(10, 51)
        Me.lbl_stat_3_3.Name = "lbl_stat_3_3"
        Me.lbl_stat_3_3.Size = New System.Drawing.Size(242, 28)
        Me.lbl_stat_3_3.TabIndex = 2
        Me.lbl_stat_3_3.Text = "x Razlika u stanju:"
        Me.lbl_stat_3_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_3_1
        '
        Me.lbl_stat_3_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_3_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_3_1.Location = New System.Drawing.Point(10, 22)
        Me.lbl_stat_3_1.Name = "lbl_stat_3_1"
        Me.lbl_stat_3_1.Size = New System.Drawing.Size(242, 28)
        Me.lbl_stat_3_1.TabIndex = 0
        Me.lbl_stat_3_1.Text = "x Stanje prema blagajni:"
        Me.lbl_stat_3_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stanje_prema_blagajni
        '
        Me.lbl_stanje_prema_blagajni.AutoEllipsis = True
        Me.lbl_stanje_prema_blagajni.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stanje_prema_blagajni.ForeColor = System.Drawing.Color.White
        Me.lbl_stanje_prema_blagajni.Location = New System.Drawing.Point(253, 22)
        Me.lbl_stanje_prema_blagajni.Name = "lbl_stanje_prema_blagajni"
        Me.lbl_stanje_prema_blagajni.Size = New System.Drawing.Size(126, 28)
        Me.lbl_stanje_prema_blagajni.TabIndex = 1
        Me.lbl_stanje_prema_blagajni.Text = "40,90"
        Me.lbl_stanje_prema_blagajni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_stanje_zateceno
        '
        Me.txt_stanje_zateceno.BackColor = System.Drawing.Color.White
        Me.txt_stanje_zateceno.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_stanje_zateceno.ForeColor = System.Drawing.Color.Black
        Me.txt_stanje_zateceno.Location = New System.Drawing.Point(416, 51)
        Me.txt_stanje_zateceno.Name = "txt_stanje_zateceno"
        Me.txt_stanje_zateceno.Size = New System.Drawing.Size(187, 30)
        Me.txt_stanje_zateceno.TabIndex = 5
        Me.txt_stanje_zateceno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_stanje_razlika
        '
        Me.lbl_stanje_razlika.AutoEllipsis = True
        Me.lbl_stanje_razlika.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stanje_razlika.ForeColor = System.Drawing.Color.White
        Me.lbl_stanje_razlika.Location = New System.Drawing.Point(253, 51)
        Me.lbl_stanje_razlika.Name = "lbl_stanje_razlika"
        Me.lbl_stanje_razlika.Size = New System.Drawing.Size(126, 28)
        Me.lbl_stanje_razlika.TabIndex = 3
        Me.lbl_stanje_razlika.Text = "40,90"
        Me.lbl_stanje_razlika.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_F_options
        '
        Me.lbl_F_options.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options.Location = New System.Drawing.Point(0, 613)
        Me.lbl_F_options.Name = "lbl_F_options"
        Me.lbl_F_options.Size = New System.Drawing.Size(720, 26)
        Me.lbl_F_options.TabIndex = 5
        Me.lbl_F_options.Text = "xx ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(482, 560)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance12
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(228, 72)
        Me.UltraButton_Cancel.TabIndex = 8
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
        Me.UltraButton_OK.Location = New System.Drawing.Point(247, 560)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance14
        Me.UltraButton_OK.Size = New System.Drawing.Size(228, 72)
        Me.UltraButton_OK.TabIndex = 7
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(11, 560)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance10
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(228, 72)
        Me.UltraButton_Keyboard.TabIndex = 6
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.GroupBox_Nabava.Location = New System.Drawing.Point(8, 90)
        Me.GroupBox_Nabava.Name = "GroupBox_Nabava"
        Me.GroupBox_Nabava.Size = New System.Drawing.Size(704, 116)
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
        Me.lbl_stat_2_5.Size = New System.Drawing.Size(191, 28)
        Me.lbl_stat_2_5.TabIndex = 2
        Me.lbl_stat_2_5.Text = "x Povratna naknada:"
        Me.lbl_stat_2_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_pov_naknada
        '
        Me.lbl_pov_naknada.AutoEllipsis = True
        Me.lbl_pov_naknada.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_pov_naknada.ForeColor = System.Drawing.Color.White
        Me.lbl_pov_naknada.Location = New System.Drawing.Point(202, 51)
        Me.lbl_pov_naknada.Name = "lbl_pov_naknada"
        Me.lbl_pov_naknada.Size = New System.Drawing.Size(135, 28)
        Me.lbl_pov_naknada.TabIndex = 3
        Me.lbl_pov_naknada.Text = "334.567,56"
        Me.lbl_pov_naknada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_2_1
        '
        Me.lbl_stat_2_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2_1.Location = New System.Drawing.Point(10, 22)
        Me.lbl_stat_2_1.Name = "lbl_stat_2_1"
        Me.lbl_stat_2_1.Size = New System.Drawing.Size(191, 28)
        Me.lbl_stat_2_1.TabIndex = 0
        Me.lbl_stat_2_1.Text = "x Pr. nab. VPC:"
        Me.lbl_stat_2_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nab_cijena
        '
        Me.lbl_nab_cijena.AutoEllipsis = True
        Me.lbl_nab_cijena.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nab_cijena.ForeColor = System.Drawing.Color.White
        Me.lbl_nab_cijena.Location = New System.Drawing.Point(202, 22)
        Me.lbl_nab_cijena.Name = "lbl_nab_cijena"
        Me.lbl_nab_cijena.Size = New System.Drawing.Size(135, 28)
        Me.lbl_nab_cijena.TabIndex = 1
        Me.lbl_nab_cijena.Text = "334.567,56"
        Me.lbl_nab_cijena.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_2_4
        '
        Me.lbl_stat_2_4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2_4.Location = New System.Drawing.Point(387, 51)
        Me.lbl_stat_2_4.Name = "lbl_stat_2_4"
        Me.lbl_stat_2_4.Size = New System.Drawing.Size(139, 28)
        Me.lbl_stat_2_4.TabIndex = 10
        Me.lbl_stat_2_4.Text = "x MPC cijena:"
        Me.lbl_stat_2_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_mpc
        '
        Me.lbl_mpc.AutoEllipsis = True
        Me.lbl_mpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_mpc.ForeColor = System.Drawing.Color.White
        Me.lbl_mpc.Location = New System.Drawing.Point(527, 51)
        Me.lbl_mpc.Name = "lbl_mpc"
        Me.lbl_mpc.Size = New System.Drawing.Size(145, 28)
        Me.lbl_mpc.TabIndex = 11
        Me.lbl_mpc.Text = "334.567,56"
        Me.lbl_mpc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_2_2
        '
        Me.lbl_stat_2_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2_2.Location = New System.Drawing.Point(387, 22)
        Me.lbl_stat_2_2.Name = "lbl_stat_2_2"
        Me.lbl_stat_2_2.Size = New System.Drawing.Size(139, 28)
        Me.lbl_stat_2_2.TabIndex = 8
        Me.lbl_stat_2_2.Text = "x VPC cijena:"
        Me.lbl_stat_2_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_vpc
        '
        Me.lbl_vpc.AutoEllipsis = True
        Me.lbl_vpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_vpc.ForeColor = System.Drawing.Color.White
        Me.lbl_vpc.Location = New System.Drawing.Point(527, 22)
        Me.lbl_vpc.Name = "lbl_vpc"
        Me.lbl_vpc.Size = New System.Drawing.Size(145, 28)
        Me.lbl_vpc.TabIndex = 9
        Me.lbl_vpc.Text = "334.567,56"
        Me.lbl_vpc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_2_3
        '
        Me.lbl_stat_2_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2_3.Location = New System.Drawing.Point(10, 80)
        Me.lbl_stat_2_3.Name = "lbl_stat_2_3"
        Me.lbl_stat_2_3.Size = New System.Drawing.Size(148, 28)
        Me.lbl_stat_2_3.TabIndex = 4
        Me.lbl_stat_2_3.Text = "x pdv grupa:"
        Me.lbl_stat_2_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_pdv_name
        '
        Me.lbl_pdv_name.AutoEllipsis = True
        Me.lbl_pdv_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_pdv_name.ForeColor = System.Drawing.Color.White
        Me.lbl_pdv_name.Location = New System.Drawing.Point(202, 80)
        Me.lbl_pdv_name.Name = "lbl_pdv_name"
        Me.lbl_pdv_name.Size = New System.Drawing.Size(135, 28)
        Me.lbl_pdv_name.TabIndex = 7
        Me.lbl_pdv_name.Text = "x Naziv PDV grupe"
        Me.lbl_pdv_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_pdv_id
        '
        Me.lbl_pdv_id.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_pdv_id.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_pdv_id.Location = New System.Drawing.Point(164, 80)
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
        Me.lbl_pdv_postotak.Location = New System.Drawing.Point(184, 80)
        Me.lbl_pdv_postotak.Name = "lbl_pdv_postotak"
        Me.lbl_pdv_postotak.Size = New System.Drawing.Size(17, 28)
        Me.lbl_pdv_postotak.TabIndex = 6
        Me.lbl_pdv_postotak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_pdv_postotak.Visible = False
        '
        'GroupBox_Ukupno_Razlike
        '
        Me.GroupBox_Ukupno_Razlike.Controls.Add(Me.lbl_stat_4_5)
        Me.GroupBox_Ukupno_Razlike.Controls.Add(Me.lbl_uk_pov_naknada)
        Me.GroupBox_Ukupno_Razlike.Controls.Add(Me.lbl_stat_4_4)
        Me.GroupBox_Ukupno_Razlike.Controls.Add(Me.lbl_uk_mpc)
        Me.GroupBox_Ukupno_Razlike.Controls.Add(Me.lbl_stat_4_3)
        Me.GroupBox_Ukupno_Razlike.Controls.Add(Me.lbl_uk_pdv)
        Me.GroupBox_Ukupno_Razlike.Controls.Add(Me.lbl_stat_4_2)
        Me.GroupBox_Ukupno_Razlike.Controls.Add(Me.lbl_uk_vpc)
        Me.GroupBox_Ukupno_Razlike.Controls.Add(Me.lbl_stat_4_1)
        Me.GroupBox_Ukupno_Razlike.Controls.Add(Me.lbl_uk_nab_cijena)
        Me.GroupBox_Ukupno_Razlike.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Ukupno_Razlike.Location = New System.Drawing.Point(8, 430)
        Me.GroupBox_Ukupno_Razlike.Name = "GroupBox_Ukupno_Razlike"
        Me.GroupBox_Ukupno_Razlike.Size = New System.Drawing.Size(704, 115)
        Me.GroupBox_Ukupno_Razlike.TabIndex = 4
        Me.GroupBox_Ukupno_Razlike.TabStop = False
        Me.GroupBox_Ukupno_Razlike.Text = "x Ukupne vrijednosti razlike"
        '
        'lbl_stat_4_5
        '
        Me.lbl_stat_4_5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_4_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_4_5.Location = New System.Drawing.Point(10, 48)
        Me.lbl_stat_4_5.Name = "lbl_stat_4_5"
        Me.lbl_stat_4_5.Size = New System.Drawing.Size(242, 28)
        Me.lbl_stat_4_5.TabIndex = 1
        Me.lbl_stat_4_5.Text = "x Uk. povratna naknada:"
        Me.lbl_stat_4_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_uk_pov_naknada
        '
        Me.lbl_uk_pov_naknada.AutoEllipsis = True
        Me.lbl_uk_pov_naknada.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_pov_naknada.ForeColor = System.Drawing.Color.White
        Me.lbl_uk_pov_naknada.Location = New System.Drawing.Point(253, 48)
        Me.lbl_uk_pov_naknada.Name = "lbl_uk_pov_naknada"
        Me.lbl_uk_pov_naknada.Size = New System.Drawing.Size(147, 28)
        Me.lbl_uk_pov_naknada.TabIndex = 3
        Me.lbl_uk_pov_naknada.Text = "334.567,56"
        Me.lbl_uk_pov_naknada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_4_4
        '
        Me.lbl_stat_4_4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_4_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_4_4.Location = New System.Drawing.Point(421, 77)
        Me.lbl_stat_4_4.Name = "lbl_stat_4_4"
        Me.lbl_stat_4_4.Size = New System.Drawing.Size(124, 28)
        Me.lbl_stat_4_4.TabIndex = 8
        Me.lbl_stat_4_4.Text = "x Uk. MPC:"
        Me.lbl_stat_4_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_uk_mpc
        '
        Me.lbl_uk_mpc.AutoEllipsis = True
        Me.lbl_uk_mpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_mpc.ForeColor = System.Drawing.Color.White
        Me.lbl_uk_mpc.Location = New System.Drawing.Point(546, 77)
        Me.lbl_uk_mpc.Name = "lbl_uk_mpc"
        Me.lbl_uk_mpc.Size = New System.Drawing.Size(141, 28)
        Me.lbl_uk_mpc.TabIndex = 9
        Me.lbl_uk_mpc.Text = "334.567,56"
        Me.lbl_uk_mpc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_4_3
        '
        Me.lbl_stat_4_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_4_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_4_3.Location = New System.Drawing.Point(421, 48)
        Me.lbl_stat_4_3.Name = "lbl_stat_4_3"
        Me.lbl_stat_4_3.Size = New System.Drawing.Size(124, 28)
        Me.lbl_stat_4_3.TabIndex = 6
        Me.lbl_stat_4_3.Text = "x Uk. PDV:"
        Me.lbl_stat_4_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_uk_pdv
        '
        Me.lbl_uk_pdv.AutoEllipsis = True
        Me.lbl_uk_pdv.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_pdv.ForeColor = System.Drawing.Color.White
        Me.lbl_uk_pdv.Location = New System.Drawing.Point(546, 48)
        Me.lbl_uk_pdv.Name = "lbl_uk_pdv"
        Me.lbl_uk_pdv.Size = New System.Drawing.Size(141, 28)
        Me.lbl_uk_pdv.TabIndex = 7
        Me.lbl_uk_pdv.Text = "334.567,56"
        Me.lbl_uk_pdv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_4_2
        '
        Me.lbl_stat_4_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_4_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_4_2.Location = New System.Drawing.Point(421, 19)
        Me.lbl_stat_4_2.Name = "lbl_stat_4_2"
        Me.lbl_stat_4_2.Size = New System.Drawing.Size(124, 28)
        Me.lbl_stat_4_2.TabIndex = 4
        Me.lbl_stat_4_2.Text = "x Uk. VPC:"
        Me.lbl_stat_4_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_uk_vpc
        '
        Me.lbl_uk_vpc.AutoEllipsis = True
        Me.lbl_uk_vpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_vpc.ForeColor = System.Drawing.Color.White
        Me.lbl_uk_vpc.Location = New System.Drawing.Point(546, 19)
        Me.lbl_uk_vpc.Name = "lbl_uk_vpc"
        Me.lbl_uk_vpc.Size = New System.Drawing.Size(141, 28)
        Me.lbl_uk_vpc.TabIndex = 5
        Me.lbl_uk_vpc.Text = "334.567,56"
        Me.lbl_uk_vpc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_4_1
        '
        Me.lbl_stat_4_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_4_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_4_1.Location = New System.Drawing.Point(10, 19)
        Me.lbl_stat_4_1.Name = "lbl_stat_4_1"
        Me.lbl_stat_4_1.Size = New System.Drawing.Size(242, 28)
        Me.lbl_stat_4_1.TabIndex = 0
        Me.lbl_stat_4_1.Text = "x Uk. po nab. vrijednosti:"
        Me.lbl_stat_4_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_uk_nab_cijena
        '
        Me.lbl_uk_nab_cijena.AutoEllipsis = True
        Me.lbl_uk_nab_cijena.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_nab_cijena.ForeColor = System.Drawing.Color.White
        Me.lbl_uk_nab_cijena.Location = New System.Drawing.Point(253, 19)
        Me.lbl_uk_nab_cijena.Name = "lbl_uk_nab_cijena"
        Me.lbl_uk_nab_cijena.Size = New System.Drawing.Size(147, 28)
        Me.lbl_uk_nab_cijena.TabIndex = 2
        Me.lbl_uk_nab_cijena.Text = "334.567,56"
        Me.lbl_uk_nab_cijena.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.GroupBox_Artikal.Size = New System.Drawing.Size(704, 78)
        Me.GroupBox_Artikal.TabIndex = 0
        Me.GroupBox_Artikal.TabStop = False
        Me.GroupBox_Artikal.Text = "x Podaci o artiklu"
        '
        'lbl_stat_1_3
        '
        Me.lbl_stat_1_3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1_3.Location = New System.Drawing.Point(272, 49)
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
        Me.lbl_artikal_grupa.Location = New System.Drawing.Point(349, 49)
        Me.lbl_artikal_grupa.Name = "lbl_artikal_grupa"
        Me.lbl_artikal_grupa.Size = New System.Drawing.Size(323, 20)
        Me.lbl_artikal_grupa.TabIndex = 5
        Me.lbl_artikal_grupa.Text = "kg"
        Me.lbl_artikal_grupa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_1_1
        '
        Me.lbl_stat_1_1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1_1.Location = New System.Drawing.Point(9, 25)
        Me.lbl_stat_1_1.Name = "lbl_stat_1_1"
        Me.lbl_stat_1_1.Size = New System.Drawing.Size(125, 20)
        Me.lbl_stat_1_1.TabIndex = 0
        Me.lbl_stat_1_1.Text = "x Naziv artikla:"
        Me.lbl_stat_1_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_1_2
        '
        Me.lbl_stat_1_2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1_2.Location = New System.Drawing.Point(136, 49)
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
        Me.lbl_artikal_naziv.Location = New System.Drawing.Point(135, 19)
        Me.lbl_artikal_naziv.Name = "lbl_artikal_naziv"
        Me.lbl_artikal_naziv.Size = New System.Drawing.Size(535, 29)
        Me.lbl_artikal_naziv.TabIndex = 1
        Me.lbl_artikal_naziv.Text = "x Naziv artikla"
        Me.lbl_artikal_naziv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_artikal_jmj
        '
        Me.lbl_artikal_jmj.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_jmj.ForeColor = System.Drawing.Color.White
        Me.lbl_artikal_jmj.Location = New System.Drawing.Point(202, 49)
        Me.lbl_artikal_jmj.Name = "lbl_artikal_jmj"
        Me.lbl_artikal_jmj.Size = New System.Drawing.Size(69, 20)
        Me.lbl_artikal_jmj.TabIndex = 3
        Me.lbl_artikal_jmj.Text = "kg"
        Me.lbl_artikal_jmj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox_Ukupno_Zateceno
        '
        Me.GroupBox_Ukupno_Zateceno.Controls.Add(Me.lbl_stat_5_5)
        Me.GroupBox_Ukupno_Zateceno.Controls.Add(Me.lbl_zat_uk_pov_naknada)
        Me.GroupBox_Ukupno_Zateceno.Controls.Add(Me.lbl_stat_5_4)
        Me.GroupBox_Ukupno_Zateceno.Controls.Add(Me.lbl_zat_uk_mpc)
        Me.GroupBox_Ukupno_Zateceno.Controls.Add(Me.lbl_stat_5_3)
        Me.GroupBox_Ukupno_Zateceno.Controls.Add(Me.lbl_zat_uk_pdv)
        Me.GroupBox_Ukupno_Zateceno.Controls.Add(Me.lbl_stat_5_2)
        Me.GroupBox_Ukupno_Zateceno.Controls.Add(Me.lbl_zat_uk_vpc)
        Me.GroupBox_Ukupno_Zateceno.Controls.Add(Me.lbl_stat_5_1)
        Me.GroupBox_Ukupno_Zateceno.Controls.Add(Me.lbl_zat_uk_nab_cijena)
        Me.GroupBox_Ukupno_Zateceno.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Ukupno_Zateceno.Location = New System.Drawing.Point(8, 309)
        Me.GroupBox_Ukupno_Zateceno.Name = "GroupBox_Ukupno_Zateceno"
        Me.GroupBox_Ukupno_Zateceno.Size = New System.Drawing.Size(704, 115)
        Me.GroupBox_Ukupno_Zateceno.TabIndex = 3
        Me.GroupBox_Ukupno_Zateceno.TabStop = False
        Me.GroupBox_Ukupno_Zateceno.Text = "x Ukupne zatecene vrijednosti"
        '
        'lbl_stat_5_5
        '
        Me.lbl_stat_5_5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_5_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_5_5.Location = New System.Drawing.Point(10, 48)
        Me.lbl_stat_5_5.Name = "lbl_stat_5_5"
        Me.lbl_stat_5_5.Size = New System.Drawing.Size(242, 28)
        Me.lbl_stat_5_5.TabIndex = 1
        Me.lbl_stat_5_5.Text = "x Uk. povratna naknada:"
        Me.lbl_stat_5_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_zat_uk_pov_naknada
        '
        Me.lbl_zat_uk_pov_naknada.AutoEllipsis = True
        Me.lbl_zat_uk_pov_naknada.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zat_uk_pov_naknada.ForeColor = System.Drawing.Color.White
        Me.lbl_zat_uk_pov_naknada.Location = New System.Drawing.Point(253, 48)
        Me.lbl_zat_uk_pov_naknada.Name = "lbl_zat_uk_pov_naknada"
        Me.lbl_zat_uk_pov_naknada.Size = New System.Drawing.Size(147, 28)
        Me.lbl_zat_uk_pov_naknada.TabIndex = 3
        Me.lbl_zat_uk_pov_naknada.Text = "334.567,56"
        Me.lbl_zat_uk_pov_naknada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_5_4
        '
        Me.lbl_stat_5_4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_5_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_5_4.Location = New System.Drawing.Point(421, 77)
        Me.lbl_stat_5_4.Name = "lbl_stat_5_4"
        Me.lbl_stat_5_4.Size = New System.Drawing.Size(124, 28)
        Me.lbl_stat_5_4.TabIndex = 8
        Me.lbl_stat_5_4.Text = "x Uk. MPC:"
        Me.lbl_stat_5_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_zat_uk_mpc
        '
        Me.lbl_zat_uk_mpc.AutoEllipsis = True
        Me.lbl_zat_uk_mpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zat_uk_mpc.ForeColor = System.Drawing.Color.White
        Me.lbl_zat_uk_mpc.Location = New System.Drawing.Point(546, 77)
        Me.lbl_zat_uk_mpc.Name = "lbl_zat_uk_mpc"
        Me.lbl_zat_uk_mpc.Size = New System.Drawing.Size(141, 28)
        Me.lbl_zat_uk_mpc.TabIndex = 9
        Me.lbl_zat_uk_mpc.Text = "334.567,56"
        Me.lbl_zat_uk_mpc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_5_3
        '
        Me.lbl_stat_5_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_5_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_5_3.Location = New System.Drawing.Point(421, 48)
        Me.lbl_stat_5_3.Name = "lbl_stat_5_3"
        Me.lbl_stat_5_3.Size = New System.Drawing.Size(124, 28)
        Me.lbl_stat_5_3.TabIndex = 6
        Me.lbl_stat_5_3.Text = "x Uk. PDV:"
        Me.lbl_stat_5_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_zat_uk_pdv
        '
        Me.lbl_zat_uk_pdv.AutoEllipsis = True
        Me.lbl_zat_uk_pdv.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zat_uk_pdv.ForeColor = System.Drawing.Color.White
        Me.lbl_zat_uk_pdv.Location = New System.Drawing.Point(546, 48)
        Me.lbl_zat_uk_pdv.Name = "lbl_zat_uk_pdv"
        Me.lbl_zat_uk_pdv.Size = New System.Drawing.Size(141, 28)
        Me.lbl_zat_uk_pdv.TabIndex = 7
        Me.lbl_zat_uk_pdv.Text = "334.567,56"
        Me.lbl_zat_uk_pdv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_5_2
        '
        Me.lbl_stat_5_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_5_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_5_2.Location = New System.Drawing.Point(421, 19)
        Me.lbl_stat_5_2.Name = "lbl_stat_5_2"
        Me.lbl_stat_5_2.Size = New System.Drawing.Size(124, 28)
        Me.lbl_stat_5_2.TabIndex = 4
        Me.lbl_stat_5_2.Text = "x Uk. VPC:"
        Me.lbl_stat_5_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_zat_uk_vpc
        '
        Me.lbl_zat_uk_vpc.AutoEllipsis = True
        Me.lbl_zat_uk_vpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zat_uk_vpc.ForeColor = System.Drawing.Color.White
        Me.lbl_zat_uk_vpc.Location = New System.Drawing.Point(546, 19)
        Me.lbl_zat_uk_vpc.Name = "lbl_zat_uk_vpc"
        Me.lbl_zat_uk_vpc.Size = New System.Drawing.Size(141, 28)
        Me.lbl_zat_uk_vpc.TabIndex = 5
        Me.lbl_zat_uk_vpc.Text = "334.567,56"
        Me.lbl_zat_uk_vpc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_5_1
        '
        Me.lbl_stat_5_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_5_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_5_1.Location = New System.Drawing.Point(10, 19)
        Me.lbl_stat_5_1.Name = "lbl_stat_5_1"
        Me.lbl_stat_5_1.Size = New System.Drawing.Size(242, 28)
        Me.lbl_stat_5_1.TabIndex = 0
        Me.lbl_stat_5_1.Text = "x Uk. po nab. vrijednosti:"
        Me.lbl_stat_5_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_zat_uk_nab_cijena
        '
        Me.lbl_zat_uk_nab_cijena.AutoEllipsis = True
        Me.lbl_zat_uk_nab_cijena.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zat_uk_nab_cijena.ForeColor = System.Drawing.Color.White
        Me.lbl_zat_uk_nab_cijena.Location = New System.Drawing.Point(253, 19)
        Me.lbl_zat_uk_nab_cijena.Name = "lbl_zat_uk_nab_cijena"
        Me.lbl_zat_uk_nab_cijena.Size = New System.Drawing.Size(147, 28)
        Me.lbl_zat_uk_nab_cijena.TabIndex = 2
        Me.lbl_zat_uk_nab_cijena.Text = "334.567,56"
        Me.lbl_zat_uk_nab_cijena.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_Skladiste_INVENTURA_Stavka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(721, 640)
        Me.Controls.Add(Me.GroupBox_Ukupno_Zateceno)
        Me.Controls.Add(Me.GroupBox_Artikal)
        Me.Controls.Add(Me.GroupBox_Ukupno_Razlike)
        Me.Controls.Add(Me.GroupBox_Nabava)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.lbl_F_options)
        Me.Controls.Add(Me.GroupBox_Kolicine)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Skladiste_INVENTURA_Stavka"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Skladiste_INVENTURA_Stavka"
        Me.GroupBox_Kolicine.ResumeLayout(False)
        Me.GroupBox_Kolicine.PerformLayout()
        Me.GroupBox_Nabava.ResumeLayout(False)
        Me.GroupBox_Ukupno_Razlike.ResumeLayout(False)
        Me.GroupBox_Artikal.ResumeLayout(False)
        Me.GroupBox_Ukupno_Zateceno.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox_Kolicine As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_stat_3_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_3_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_stanje_prema_blagajni As System.Windows.Forms.Label
    Friend WithEvents txt_stanje_zateceno As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stanje_razlika As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_3_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox_Nabava As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_stat_2_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_nab_cijena As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_mpc As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_vpc As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_pdv_name As System.Windows.Forms.Label
    Friend WithEvents lbl_pdv_id As System.Windows.Forms.Label
    Friend WithEvents lbl_pdv_postotak As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Ukupno_Razlike As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_stat_4_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_uk_mpc As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_uk_pdv As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_uk_vpc As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_uk_nab_cijena As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Artikal As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_stat_1_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_grupa As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_1_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_naziv As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_jmj As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_uk_pov_naknada As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_pov_naknada As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Ukupno_Zateceno As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_stat_5_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_zat_uk_pov_naknada As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_5_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_zat_uk_mpc As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_5_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_zat_uk_pdv As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_5_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_zat_uk_vpc As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_5_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_zat_uk_nab_cijena As System.Windows.Forms.Label
End Class
