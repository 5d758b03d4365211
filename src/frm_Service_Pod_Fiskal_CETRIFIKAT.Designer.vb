<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Pod_Fiskal_CETRIFIKAT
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
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Service_Pod_Fiskal_CETRIFIKAT))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton
        Me.lbl_F_options_2 = New System.Windows.Forms.Label
        Me.lbl_description = New System.Windows.Forms.Label
        Me.lbl_main = New System.Windows.Forms.Label
        Me.lbl_stat_1 = New System.Windows.Forms.Label
        Me.lbl_stat_2 = New System.Windows.Forms.Label
        Me.lbl_stat_3 = New System.Windows.Forms.Label
        Me.lbl_stat_4 = New System.Windows.Forms.Label
        Me.lbl_stat_6 = New System.Windows.Forms.Label
        Me.lbl_stat_5 = New System.Windows.Forms.Label
        Me.lbl_Izdavatelj = New System.Windows.Forms.Label
        Me.lbl_Datum_izdavanja = New System.Windows.Forms.Label
        Me.lbl_Datum_isteka = New System.Windows.Forms.Label
        Me.lbl_Subjekt = New System.Windows.Forms.Label
        Me.lbl_Verzija = New System.Windows.Forms.Label
        Me.lbl_Serijski_broj = New System.Windows.Forms.Label
        Me.lbl_Dodatan_opis = New System.Windows.Forms.Label
        Me.lbl_stat_7 = New System.Windows.Forms.Label
        Me.lbl_cert_password = New System.Windows.Forms.Label
        Me.lbl_stat_10 = New System.Windows.Forms.Label
        Me.lbl_F_options_1 = New System.Windows.Forms.Label
        Me.lbl_cert_password_orig = New System.Windows.Forms.Label
        Me.UltraButton_Sifra_Certifikat = New Infragistics.Win.Misc.UltraButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lbl_status = New System.Windows.Forms.Label
        Me.lbl_stat_11 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance14
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(306, 533)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance1
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(286, 72)
        Me.UltraButton_Cancel.TabIndex = 28
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_F_options_2
        '
        Me.lbl_F_options_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_2.Location = New System.Drawing.Point(0, 585)
        Me.lbl_F_options_2.Name = "lbl_F_options_2"
        Me.lbl_F_options_2.Size = New System.Drawing.Size(602, 26)
        Me.lbl_F_options_2.TabIndex = 23
        Me.lbl_F_options_2.Text = "x ESC - Izlaz"
        Me.lbl_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_description.Location = New System.Drawing.Point(8, 61)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(395, 103)
        Me.lbl_description.TabIndex = 1
        Me.lbl_description.Text = resources.GetString("lbl_description.Text")
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(8, 4)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(395, 56)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x CERTIFIKAT"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat_1
        '
        Me.lbl_stat_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_1.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_1.Location = New System.Drawing.Point(8, 230)
        Me.lbl_stat_1.Name = "lbl_stat_1"
        Me.lbl_stat_1.Size = New System.Drawing.Size(181, 31)
        Me.lbl_stat_1.TabIndex = 9
        Me.lbl_stat_1.Text = "xIzdavatelj:"
        Me.lbl_stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_2
        '
        Me.lbl_stat_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_2.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_2.Location = New System.Drawing.Point(8, 262)
        Me.lbl_stat_2.Name = "lbl_stat_2"
        Me.lbl_stat_2.Size = New System.Drawing.Size(181, 31)
        Me.lbl_stat_2.TabIndex = 11
        Me.lbl_stat_2.Text = "xDatum izdavanja:"
        Me.lbl_stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_3
        '
        Me.lbl_stat_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_3.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_3.Location = New System.Drawing.Point(8, 294)
        Me.lbl_stat_3.Name = "lbl_stat_3"
        Me.lbl_stat_3.Size = New System.Drawing.Size(181, 31)
        Me.lbl_stat_3.TabIndex = 13
        Me.lbl_stat_3.Text = "xDatum isteka:"
        Me.lbl_stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_4
        '
        Me.lbl_stat_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_4.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_4.Location = New System.Drawing.Point(8, 326)
        Me.lbl_stat_4.Name = "lbl_stat_4"
        Me.lbl_stat_4.Size = New System.Drawing.Size(181, 31)
        Me.lbl_stat_4.TabIndex = 15
        Me.lbl_stat_4.Text = "xSerijski broj:"
        Me.lbl_stat_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_6
        '
        Me.lbl_stat_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_6.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_6.Location = New System.Drawing.Point(8, 390)
        Me.lbl_stat_6.Name = "lbl_stat_6"
        Me.lbl_stat_6.Size = New System.Drawing.Size(181, 31)
        Me.lbl_stat_6.TabIndex = 19
        Me.lbl_stat_6.Text = "xSubjekt:"
        Me.lbl_stat_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_5
        '
        Me.lbl_stat_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_5.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_5.Location = New System.Drawing.Point(8, 358)
        Me.lbl_stat_5.Name = "lbl_stat_5"
        Me.lbl_stat_5.Size = New System.Drawing.Size(181, 31)
        Me.lbl_stat_5.TabIndex = 17
        Me.lbl_stat_5.Text = "xVerzija:"
        Me.lbl_stat_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Izdavatelj
        '
        Me.lbl_Izdavatelj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Izdavatelj.Font = New System.Drawing.Font("Tahoma", 10.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Izdavatelj.ForeColor = System.Drawing.Color.White
        Me.lbl_Izdavatelj.Location = New System.Drawing.Point(190, 230)
        Me.lbl_Izdavatelj.Name = "lbl_Izdavatelj"
        Me.lbl_Izdavatelj.Size = New System.Drawing.Size(406, 31)
        Me.lbl_Izdavatelj.TabIndex = 10
        Me.lbl_Izdavatelj.Text = "xText goes here"
        Me.lbl_Izdavatelj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Datum_izdavanja
        '
        Me.lbl_Datum_izdavanja.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Datum_izdavanja.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Datum_izdavanja.ForeColor = System.Drawing.Color.White
        Me.lbl_Datum_izdavanja.Location = New System.Drawing.Point(190, 262)
        Me.lbl_Datum_izdavanja.Name = "lbl_Datum_izdavanja"
        Me.lbl_Datum_izdavanja.Size = New System.Drawing.Size(406, 31)
        Me.lbl_Datum_izdavanja.TabIndex = 12
        Me.lbl_Datum_izdavanja.Text = "xText goes here"
        Me.lbl_Datum_izdavanja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Datum_isteka
        '
        Me.lbl_Datum_isteka.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Datum_isteka.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Datum_isteka.ForeColor = System.Drawing.Color.White
        Me.lbl_Datum_isteka.Location = New System.Drawing.Point(190, 294)
        Me.lbl_Datum_isteka.Name = "lbl_Datum_isteka"
        Me.lbl_Datum_isteka.Size = New System.Drawing.Size(406, 31)
        Me.lbl_Datum_isteka.TabIndex = 14
        Me.lbl_Datum_isteka.Text = "xText goes here"
        Me.lbl_Datum_isteka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Subjekt
        '
        Me.lbl_Subjekt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Subjekt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Subjekt.ForeColor = System.Drawing.Color.White
        Me.lbl_Subjekt.Location = New System.Drawing.Point(190, 399)
        Me.lbl_Subjekt.Name = "lbl_Subjekt"
        Me.lbl_Subjekt.Size = New System.Drawing.Size(406, 55)
        Me.lbl_Subjekt.TabIndex = 20
        Me.lbl_Subjekt.Text = "xText goes here"
        '
        'lbl_Verzija
        '
        Me.lbl_Verzija.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Verzija.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Verzija.ForeColor = System.Drawing.Color.White
        Me.lbl_Verzija.Location = New System.Drawing.Point(190, 358)
        Me.lbl_Verzija.Name = "lbl_Verzija"
        Me.lbl_Verzija.Size = New System.Drawing.Size(406, 31)
        Me.lbl_Verzija.TabIndex = 18
        Me.lbl_Verzija.Text = "xText goes here"
        Me.lbl_Verzija.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Serijski_broj
        '
        Me.lbl_Serijski_broj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Serijski_broj.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Serijski_broj.ForeColor = System.Drawing.Color.White
        Me.lbl_Serijski_broj.Location = New System.Drawing.Point(190, 326)
        Me.lbl_Serijski_broj.Name = "lbl_Serijski_broj"
        Me.lbl_Serijski_broj.Size = New System.Drawing.Size(406, 31)
        Me.lbl_Serijski_broj.TabIndex = 16
        Me.lbl_Serijski_broj.Text = "xText goes here"
        Me.lbl_Serijski_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Dodatan_opis
        '
        Me.lbl_Dodatan_opis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Dodatan_opis.AutoEllipsis = True
        Me.lbl_Dodatan_opis.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Dodatan_opis.ForeColor = System.Drawing.Color.White
        Me.lbl_Dodatan_opis.Location = New System.Drawing.Point(8, 455)
        Me.lbl_Dodatan_opis.Name = "lbl_Dodatan_opis"
        Me.lbl_Dodatan_opis.Size = New System.Drawing.Size(588, 52)
        Me.lbl_Dodatan_opis.TabIndex = 22
        Me.lbl_Dodatan_opis.Text = "xText goes here (ili privatni kljuc ili greska zbog kojeg se ne ucitava certifika" & _
            "t)."
        '
        'lbl_stat_7
        '
        Me.lbl_stat_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_7.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_7.Location = New System.Drawing.Point(8, 434)
        Me.lbl_stat_7.Name = "lbl_stat_7"
        Me.lbl_stat_7.Size = New System.Drawing.Size(181, 20)
        Me.lbl_stat_7.TabIndex = 21
        Me.lbl_stat_7.Text = "xDodatni opis:"
        Me.lbl_stat_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_cert_password
        '
        Me.lbl_cert_password.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_cert_password.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_cert_password.ForeColor = System.Drawing.Color.White
        Me.lbl_cert_password.Location = New System.Drawing.Point(190, 198)
        Me.lbl_cert_password.Name = "lbl_cert_password"
        Me.lbl_cert_password.Size = New System.Drawing.Size(314, 31)
        Me.lbl_cert_password.TabIndex = 7
        Me.lbl_cert_password.Text = "xText goes here"
        Me.lbl_cert_password.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_10
        '
        Me.lbl_stat_10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_10.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_10.Location = New System.Drawing.Point(8, 198)
        Me.lbl_stat_10.Name = "lbl_stat_10"
        Me.lbl_stat_10.Size = New System.Drawing.Size(181, 31)
        Me.lbl_stat_10.TabIndex = 6
        Me.lbl_stat_10.Text = "xSifra certifikata:"
        Me.lbl_stat_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_F_options_1
        '
        Me.lbl_F_options_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_1.Location = New System.Drawing.Point(0, 559)
        Me.lbl_F_options_1.Name = "lbl_F_options_1"
        Me.lbl_F_options_1.Size = New System.Drawing.Size(602, 26)
        Me.lbl_F_options_1.TabIndex = 24
        Me.lbl_F_options_1.Text = "x ESC - Izlaz"
        Me.lbl_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_cert_password_orig
        '
        Me.lbl_cert_password_orig.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_cert_password_orig.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_cert_password_orig.ForeColor = System.Drawing.Color.White
        Me.lbl_cert_password_orig.Location = New System.Drawing.Point(505, 198)
        Me.lbl_cert_password_orig.Name = "lbl_cert_password_orig"
        Me.lbl_cert_password_orig.Size = New System.Drawing.Size(91, 31)
        Me.lbl_cert_password_orig.TabIndex = 8
        Me.lbl_cert_password_orig.Text = "xText"
        Me.lbl_cert_password_orig.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_cert_password_orig.Visible = False
        '
        'UltraButton_Sifra_Certifikat
        '
        Me.UltraButton_Sifra_Certifikat.AcceptsFocus = False
        Me.UltraButton_Sifra_Certifikat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Sifra_Certifikat.Appearance = Appearance34
        Me.UltraButton_Sifra_Certifikat.Location = New System.Drawing.Point(9, 533)
        Me.UltraButton_Sifra_Certifikat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_Sifra_Certifikat.Name = "UltraButton_Sifra_Certifikat"
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Sifra_Certifikat.PressedAppearance = Appearance35
        Me.UltraButton_Sifra_Certifikat.Size = New System.Drawing.Size(286, 72)
        Me.UltraButton_Sifra_Certifikat.TabIndex = 27
        Me.UltraButton_Sifra_Certifikat.Text = "xSifra certifikata"
        Me.UltraButton_Sifra_Certifikat.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(405, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(191, 160)
        Me.PictureBox1.TabIndex = 246
        Me.PictureBox1.TabStop = False
        '
        'lbl_status
        '
        Me.lbl_status.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_status.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_status.ForeColor = System.Drawing.Color.White
        Me.lbl_status.Location = New System.Drawing.Point(190, 165)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(406, 31)
        Me.lbl_status.TabIndex = 250
        Me.lbl_status.Text = "xISPRAVAN"
        Me.lbl_status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_11
        '
        Me.lbl_stat_11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_11.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_11.Location = New System.Drawing.Point(8, 165)
        Me.lbl_stat_11.Name = "lbl_stat_11"
        Me.lbl_stat_11.Size = New System.Drawing.Size(181, 31)
        Me.lbl_stat_11.TabIndex = 249
        Me.lbl_stat_11.Text = "xStatus certifikata:"
        Me.lbl_stat_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_Service_Pod_Fiskal_CETRIFIKAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(602, 611)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.lbl_stat_11)
        Me.Controls.Add(Me.UltraButton_Sifra_Certifikat)
        Me.Controls.Add(Me.lbl_cert_password_orig)
        Me.Controls.Add(Me.lbl_cert_password)
        Me.Controls.Add(Me.lbl_stat_10)
        Me.Controls.Add(Me.lbl_stat_7)
        Me.Controls.Add(Me.lbl_Dodatan_opis)
        Me.Controls.Add(Me.lbl_Subjekt)
        Me.Controls.Add(Me.lbl_Verzija)
        Me.Controls.Add(Me.lbl_Serijski_broj)
        Me.Controls.Add(Me.lbl_Datum_isteka)
        Me.Controls.Add(Me.lbl_Datum_izdavanja)
        Me.Controls.Add(Me.lbl_Izdavatelj)
        Me.Controls.Add(Me.lbl_stat_5)
        Me.Controls.Add(Me.lbl_stat_6)
        Me.Controls.Add(Me.lbl_stat_4)
        Me.Controls.Add(Me.lbl_stat_3)
        Me.Controls.Add(Me.lbl_stat_2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lbl_stat_1)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.lbl_F_options_1)
        Me.Controls.Add(Me.lbl_F_options_2)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Service_Pod_Fiskal_CETRIFIKAT"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_Pod_Fiskal_CETRIFIKAT"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_stat_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Izdavatelj As System.Windows.Forms.Label
    Friend WithEvents lbl_Datum_izdavanja As System.Windows.Forms.Label
    Friend WithEvents lbl_Datum_isteka As System.Windows.Forms.Label
    Friend WithEvents lbl_Subjekt As System.Windows.Forms.Label
    Friend WithEvents lbl_Verzija As System.Windows.Forms.Label
    Friend WithEvents lbl_Serijski_broj As System.Windows.Forms.Label
    Friend WithEvents lbl_Dodatan_opis As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_cert_password As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_10 As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_cert_password_orig As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Sifra_Certifikat As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_status As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_11 As System.Windows.Forms.Label
End Class
