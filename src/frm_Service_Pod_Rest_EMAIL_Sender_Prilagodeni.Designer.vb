<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Pod_Rest_EMAIL_Sender_Prilagodeni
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Service_Pod_Rest_EMAIL_Sender_Prilagodeni))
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
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_stat1 = New System.Windows.Forms.Label()
        Me.lbl_email = New System.Windows.Forms.Label()
        Me.lbl_stat2 = New System.Windows.Forms.Label()
        Me.lbl_smtp_server = New System.Windows.Forms.Label()
        Me.lbl_stat3 = New System.Windows.Forms.Label()
        Me.lbl_korisnicko_ime = New System.Windows.Forms.Label()
        Me.lbl_stat4 = New System.Windows.Forms.Label()
        Me.lbl_lozinka = New System.Windows.Forms.Label()
        Me.lbl_stat5 = New System.Windows.Forms.Label()
        Me.lbl_ssl = New System.Windows.Forms.Label()
        Me.lbl_stat6 = New System.Windows.Forms.Label()
        Me.lbl_port = New System.Windows.Forms.Label()
        Me.lbl_F_options_1 = New System.Windows.Forms.Label()
        Me.lbl_F_options_2 = New System.Windows.Forms.Label()
        Me.UltraButton_Email = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_SMTP = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_KorisnickoIme = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Lozinka = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_SSL = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Port = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Izmjena = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.picbox = New System.Windows.Forms.PictureBox()
        CType(Me.picbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.lbl_description.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_description.Location = New System.Drawing.Point(6, 153)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(493, 68)
        Me.lbl_description.TabIndex = 0
        Me.lbl_description.Text = "x Prilagođeni pošiljatelj: vlastita e-mail adresa i SMTP poslužitelj."
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat1
        '
        Me.lbl_stat1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1.Location = New System.Drawing.Point(6, 222)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.Size = New System.Drawing.Size(170, 31)
        Me.lbl_stat1.TabIndex = 1
        Me.lbl_stat1.Text = "x lbl_stat1"
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_email
        '
        Me.lbl_email.AutoEllipsis = True
        Me.lbl_email.Font = New System.Drawing.Font("Tahoma", 13.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_email.ForeColor = System.Drawing.Color.White
        Me.lbl_email.Location = New System.Drawing.Point(178, 222)
        Me.lbl_email.Name = "lbl_email"
        Me.lbl_email.Size = New System.Drawing.Size(319, 31)
        Me.lbl_email.TabIndex = 2
        Me.lbl_email.Text = "x"
        Me.lbl_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat2
        '
        Me.lbl_stat2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2.Location = New System.Drawing.Point(6, 254)
        Me.lbl_stat2.Name = "lbl_stat2"
        Me.lbl_stat2.Size = New System.Drawing.Size(170, 31)
        Me.lbl_stat2.TabIndex = 3
        Me.lbl_stat2.Text = "x lbl_stat2"
        Me.lbl_stat2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_smtp_server
        '
        Me.lbl_smtp_server.AutoEllipsis = True
        Me.lbl_smtp_server.Font = New System.Drawing.Font("Tahoma", 13.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_smtp_server.ForeColor = System.Drawing.Color.White
        Me.lbl_smtp_server.Location = New System.Drawing.Point(178, 254)
        Me.lbl_smtp_server.Name = "lbl_smtp_server"
        Me.lbl_smtp_server.Size = New System.Drawing.Size(319, 31)
        Me.lbl_smtp_server.TabIndex = 4
        Me.lbl_smtp_server.Text = "x"
        Me.lbl_smtp_server.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat3
        '
        Me.lbl_stat3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat3.Location = New System.Drawing.Point(6, 286)
        Me.lbl_stat3.Name = "lbl_stat3"
        Me.lbl_stat3.Size = New System.Drawing.Size(170, 31)
        Me.lbl_stat3.TabIndex = 5
        Me.lbl_stat3.Text = "x lbl_stat3"
        Me.lbl_stat3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_korisnicko_ime
        '
        Me.lbl_korisnicko_ime.AutoEllipsis = True
        Me.lbl_korisnicko_ime.Font = New System.Drawing.Font("Tahoma", 13.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_korisnicko_ime.ForeColor = System.Drawing.Color.White
        Me.lbl_korisnicko_ime.Location = New System.Drawing.Point(178, 286)
        Me.lbl_korisnicko_ime.Name = "lbl_korisnicko_ime"
        Me.lbl_korisnicko_ime.Size = New System.Drawing.Size(319, 31)
        Me.lbl_korisnicko_ime.TabIndex = 6
        Me.lbl_korisnicko_ime.Text = "x"
        Me.lbl_korisnicko_ime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat4
        '
        Me.lbl_stat4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat4.Location = New System.Drawing.Point(6, 318)
        Me.lbl_stat4.Name = "lbl_stat4"
        Me.lbl_stat4.Size = New System.Drawing.Size(170, 31)
        Me.lbl_stat4.TabIndex = 7
        Me.lbl_stat4.Text = "x lbl_stat4"
        Me.lbl_stat4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_lozinka
        '
        Me.lbl_lozinka.AutoEllipsis = True
        Me.lbl_lozinka.Font = New System.Drawing.Font("Tahoma", 13.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_lozinka.ForeColor = System.Drawing.Color.White
        Me.lbl_lozinka.Location = New System.Drawing.Point(178, 318)
        Me.lbl_lozinka.Name = "lbl_lozinka"
        Me.lbl_lozinka.Size = New System.Drawing.Size(319, 31)
        Me.lbl_lozinka.TabIndex = 8
        Me.lbl_lozinka.Text = "x"
        Me.lbl_lozinka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat5
        '
        Me.lbl_stat5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat5.Location = New System.Drawing.Point(6, 350)
        Me.lbl_stat5.Name = "lbl_stat5"
        Me.lbl_stat5.Size = New System.Drawing.Size(170, 31)
        Me.lbl_stat5.TabIndex = 9
        Me.lbl_stat5.Text = "x lbl_stat5"
        Me.lbl_stat5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ssl
        '
        Me.lbl_ssl.AutoEllipsis = True
        Me.lbl_ssl.Font = New System.Drawing.Font("Tahoma", 13.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_ssl.ForeColor = System.Drawing.Color.White
        Me.lbl_ssl.Location = New System.Drawing.Point(178, 350)
        Me.lbl_ssl.Name = "lbl_ssl"
        Me.lbl_ssl.Size = New System.Drawing.Size(319, 31)
        Me.lbl_ssl.TabIndex = 10
        Me.lbl_ssl.Text = "x"
        Me.lbl_ssl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat6
        '
        Me.lbl_stat6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat6.Location = New System.Drawing.Point(6, 382)
        Me.lbl_stat6.Name = "lbl_stat6"
        Me.lbl_stat6.Size = New System.Drawing.Size(170, 31)
        Me.lbl_stat6.TabIndex = 11
        Me.lbl_stat6.Text = "x lbl_stat6"
        Me.lbl_stat6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_port
        '
        Me.lbl_port.AutoEllipsis = True
        Me.lbl_port.Font = New System.Drawing.Font("Tahoma", 13.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_port.ForeColor = System.Drawing.Color.White
        Me.lbl_port.Location = New System.Drawing.Point(178, 382)
        Me.lbl_port.Name = "lbl_port"
        Me.lbl_port.Size = New System.Drawing.Size(319, 31)
        Me.lbl_port.TabIndex = 12
        Me.lbl_port.Text = "x"
        Me.lbl_port.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_F_options_1
        '
        Me.lbl_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_1.Location = New System.Drawing.Point(0, 418)
        Me.lbl_F_options_1.Name = "lbl_F_options_1"
        Me.lbl_F_options_1.Size = New System.Drawing.Size(499, 26)
        Me.lbl_F_options_1.TabIndex = 40
        Me.lbl_F_options_1.Text = "x F2 - Email  F3 - SMTP  F4 - Korisnik  F5 - Lozinka"
        Me.lbl_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_F_options_2
        '
        Me.lbl_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_2.Location = New System.Drawing.Point(0, 444)
        Me.lbl_F_options_2.Name = "lbl_F_options_2"
        Me.lbl_F_options_2.Size = New System.Drawing.Size(499, 26)
        Me.lbl_F_options_2.TabIndex = 41
        Me.lbl_F_options_2.Text = "x F6 - SSL  F7 - Port  F8 - Izmjena  ESC - Izlaz"
        Me.lbl_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Email
        '
        Me.UltraButton_Email.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Email.Appearance = Appearance1
        Me.UltraButton_Email.Location = New System.Drawing.Point(7, 418)
        Me.UltraButton_Email.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_Email.Name = "UltraButton_Email"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Email.PressedAppearance = Appearance2
        Me.UltraButton_Email.Size = New System.Drawing.Size(158, 72)
        Me.UltraButton_Email.TabIndex = 50
        Me.UltraButton_Email.Text = "xEmail"
        Me.UltraButton_Email.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_SMTP
        '
        Me.UltraButton_SMTP.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_SMTP.Appearance = Appearance3
        Me.UltraButton_SMTP.Location = New System.Drawing.Point(170, 418)
        Me.UltraButton_SMTP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_SMTP.Name = "UltraButton_SMTP"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_SMTP.PressedAppearance = Appearance4
        Me.UltraButton_SMTP.Size = New System.Drawing.Size(158, 72)
        Me.UltraButton_SMTP.TabIndex = 51
        Me.UltraButton_SMTP.Text = "xSMTP poslužitelj"
        Me.UltraButton_SMTP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_KorisnickoIme
        '
        Me.UltraButton_KorisnickoIme.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KorisnickoIme.Appearance = Appearance5
        Me.UltraButton_KorisnickoIme.Location = New System.Drawing.Point(333, 418)
        Me.UltraButton_KorisnickoIme.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_KorisnickoIme.Name = "UltraButton_KorisnickoIme"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KorisnickoIme.PressedAppearance = Appearance6
        Me.UltraButton_KorisnickoIme.Size = New System.Drawing.Size(158, 72)
        Me.UltraButton_KorisnickoIme.TabIndex = 52
        Me.UltraButton_KorisnickoIme.Text = "xKorisnik"
        Me.UltraButton_KorisnickoIme.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Lozinka
        '
        Me.UltraButton_Lozinka.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Lozinka.Appearance = Appearance7
        Me.UltraButton_Lozinka.Location = New System.Drawing.Point(7, 495)
        Me.UltraButton_Lozinka.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_Lozinka.Name = "UltraButton_Lozinka"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Lozinka.PressedAppearance = Appearance8
        Me.UltraButton_Lozinka.Size = New System.Drawing.Size(158, 72)
        Me.UltraButton_Lozinka.TabIndex = 60
        Me.UltraButton_Lozinka.Text = "xLozinka"
        Me.UltraButton_Lozinka.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_SSL
        '
        Me.UltraButton_SSL.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_SSL.Appearance = Appearance9
        Me.UltraButton_SSL.Location = New System.Drawing.Point(170, 495)
        Me.UltraButton_SSL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_SSL.Name = "UltraButton_SSL"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_SSL.PressedAppearance = Appearance10
        Me.UltraButton_SSL.Size = New System.Drawing.Size(158, 72)
        Me.UltraButton_SSL.TabIndex = 61
        Me.UltraButton_SSL.Text = "xSSL"
        Me.UltraButton_SSL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Port
        '
        Me.UltraButton_Port.AcceptsFocus = False
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Port.Appearance = Appearance11
        Me.UltraButton_Port.Location = New System.Drawing.Point(333, 495)
        Me.UltraButton_Port.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_Port.Name = "UltraButton_Port"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Port.PressedAppearance = Appearance12
        Me.UltraButton_Port.Size = New System.Drawing.Size(158, 72)
        Me.UltraButton_Port.TabIndex = 62
        Me.UltraButton_Port.Text = "xPort"
        Me.UltraButton_Port.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Izmjena
        '
        Me.UltraButton_Izmjena.AcceptsFocus = False
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Izmjena.Appearance = Appearance13
        Me.UltraButton_Izmjena.Location = New System.Drawing.Point(7, 572)
        Me.UltraButton_Izmjena.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_Izmjena.Name = "UltraButton_Izmjena"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Izmjena.PressedAppearance = Appearance14
        Me.UltraButton_Izmjena.Size = New System.Drawing.Size(336, 72)
        Me.UltraButton_Izmjena.TabIndex = 70
        Me.UltraButton_Izmjena.Text = "xIzmjena"
        Me.UltraButton_Izmjena.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.ForeColor = System.Drawing.Color.White
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance15
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(348, 572)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance16
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(144, 72)
        Me.UltraButton_Cancel.TabIndex = 90
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picbox
        '
        Me.picbox.Image = CType(resources.GetObject("picbox.Image"), System.Drawing.Image)
        Me.picbox.Location = New System.Drawing.Point(0, 0)
        Me.picbox.Name = "picbox"
        Me.picbox.Size = New System.Drawing.Size(499, 150)
        Me.picbox.TabIndex = 324
        Me.picbox.TabStop = False
        '
        'frm_Service_Pod_Rest_EMAIL_Sender_Prilagodeni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(499, 652)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_stat1)
        Me.Controls.Add(Me.lbl_email)
        Me.Controls.Add(Me.lbl_stat2)
        Me.Controls.Add(Me.lbl_smtp_server)
        Me.Controls.Add(Me.lbl_stat3)
        Me.Controls.Add(Me.lbl_korisnicko_ime)
        Me.Controls.Add(Me.lbl_stat4)
        Me.Controls.Add(Me.lbl_lozinka)
        Me.Controls.Add(Me.lbl_stat5)
        Me.Controls.Add(Me.lbl_ssl)
        Me.Controls.Add(Me.lbl_stat6)
        Me.Controls.Add(Me.lbl_port)
        Me.Controls.Add(Me.lbl_F_options_1)
        Me.Controls.Add(Me.lbl_F_options_2)
        Me.Controls.Add(Me.UltraButton_Email)
        Me.Controls.Add(Me.UltraButton_SMTP)
        Me.Controls.Add(Me.UltraButton_KorisnickoIme)
        Me.Controls.Add(Me.UltraButton_Lozinka)
        Me.Controls.Add(Me.UltraButton_SSL)
        Me.Controls.Add(Me.UltraButton_Port)
        Me.Controls.Add(Me.UltraButton_Izmjena)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.picbox)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Service_Pod_Rest_EMAIL_Sender_Prilagodeni"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_Pod_Rest_EMAIL_Sender_Prilagodeni"
        CType(Me.picbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1 As System.Windows.Forms.Label
    Friend WithEvents lbl_email As System.Windows.Forms.Label
    Friend WithEvents lbl_stat2 As System.Windows.Forms.Label
    Friend WithEvents lbl_smtp_server As System.Windows.Forms.Label
    Friend WithEvents lbl_stat3 As System.Windows.Forms.Label
    Friend WithEvents lbl_korisnicko_ime As System.Windows.Forms.Label
    Friend WithEvents lbl_stat4 As System.Windows.Forms.Label
    Friend WithEvents lbl_lozinka As System.Windows.Forms.Label
    Friend WithEvents lbl_stat5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ssl As System.Windows.Forms.Label
    Friend WithEvents lbl_stat6 As System.Windows.Forms.Label
    Friend WithEvents lbl_port As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Email As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_SMTP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_KorisnickoIme As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Lozinka As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_SSL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Port As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Izmjena As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picbox As System.Windows.Forms.PictureBox
End Class
