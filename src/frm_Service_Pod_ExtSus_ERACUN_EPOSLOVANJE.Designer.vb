<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Pod_ExtSus_ERACUN_EPOSLOVANJE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Service_Pod_ExtSus_ERACUN_EPOSLOVANJE))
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
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_stat1 = New System.Windows.Forms.Label()
        Me.lbl_korisnicko_ime = New System.Windows.Forms.Label()
        Me.lbl_stat2 = New System.Windows.Forms.Label()
        Me.lbl_lozinka = New System.Windows.Forms.Label()
        Me.lbl_stat3 = New System.Windows.Forms.Label()
        Me.lbl_email = New System.Windows.Forms.Label()
        Me.lbl_stat4 = New System.Windows.Forms.Label()
        Me.lbl_api_key = New System.Windows.Forms.Label()
        Me.lbl_F_options_1 = New System.Windows.Forms.Label()
        Me.lbl_F_options_2 = New System.Windows.Forms.Label()
        Me.UltraButton_KorisnickoIme = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Lozinka = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Email = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_ApiKey = New Infragistics.Win.Misc.UltraButton()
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
        Me.lbl_description.Text = "x Slanje eRačuna kroz servis ePoslovanje: korisnički podaci računa kod posrednika."
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat1
        '
        Me.lbl_stat1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1.Location = New System.Drawing.Point(6, 222)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.Size = New System.Drawing.Size(150, 31)
        Me.lbl_stat1.TabIndex = 1
        Me.lbl_stat1.Text = "x lbl_stat1"
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_korisnicko_ime
        '
        Me.lbl_korisnicko_ime.AutoEllipsis = True
        Me.lbl_korisnicko_ime.Font = New System.Drawing.Font("Tahoma", 13.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_korisnicko_ime.ForeColor = System.Drawing.Color.White
        Me.lbl_korisnicko_ime.Location = New System.Drawing.Point(158, 222)
        Me.lbl_korisnicko_ime.Name = "lbl_korisnicko_ime"
        Me.lbl_korisnicko_ime.Size = New System.Drawing.Size(339, 31)
        Me.lbl_korisnicko_ime.TabIndex = 2
        Me.lbl_korisnicko_ime.Text = "x"
        Me.lbl_korisnicko_ime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat2
        '
        Me.lbl_stat2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2.Location = New System.Drawing.Point(6, 254)
        Me.lbl_stat2.Name = "lbl_stat2"
        Me.lbl_stat2.Size = New System.Drawing.Size(150, 31)
        Me.lbl_stat2.TabIndex = 3
        Me.lbl_stat2.Text = "x lbl_stat2"
        Me.lbl_stat2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_lozinka
        '
        Me.lbl_lozinka.AutoEllipsis = True
        Me.lbl_lozinka.Font = New System.Drawing.Font("Tahoma", 13.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_lozinka.ForeColor = System.Drawing.Color.White
        Me.lbl_lozinka.Location = New System.Drawing.Point(158, 254)
        Me.lbl_lozinka.Name = "lbl_lozinka"
        Me.lbl_lozinka.Size = New System.Drawing.Size(339, 31)
        Me.lbl_lozinka.TabIndex = 4
        Me.lbl_lozinka.Text = "x"
        Me.lbl_lozinka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat3
        '
        Me.lbl_stat3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat3.Location = New System.Drawing.Point(6, 286)
        Me.lbl_stat3.Name = "lbl_stat3"
        Me.lbl_stat3.Size = New System.Drawing.Size(150, 31)
        Me.lbl_stat3.TabIndex = 5
        Me.lbl_stat3.Text = "x lbl_stat3"
        Me.lbl_stat3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_email
        '
        Me.lbl_email.AutoEllipsis = True
        Me.lbl_email.Font = New System.Drawing.Font("Tahoma", 13.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_email.ForeColor = System.Drawing.Color.White
        Me.lbl_email.Location = New System.Drawing.Point(158, 286)
        Me.lbl_email.Name = "lbl_email"
        Me.lbl_email.Size = New System.Drawing.Size(339, 31)
        Me.lbl_email.TabIndex = 6
        Me.lbl_email.Text = "x"
        Me.lbl_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat4
        '
        Me.lbl_stat4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat4.Location = New System.Drawing.Point(6, 318)
        Me.lbl_stat4.Name = "lbl_stat4"
        Me.lbl_stat4.Size = New System.Drawing.Size(150, 31)
        Me.lbl_stat4.TabIndex = 7
        Me.lbl_stat4.Text = "x lbl_stat4"
        Me.lbl_stat4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_api_key
        '
        Me.lbl_api_key.AutoEllipsis = True
        Me.lbl_api_key.Font = New System.Drawing.Font("Tahoma", 13.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_api_key.ForeColor = System.Drawing.Color.White
        Me.lbl_api_key.Location = New System.Drawing.Point(158, 318)
        Me.lbl_api_key.Name = "lbl_api_key"
        Me.lbl_api_key.Size = New System.Drawing.Size(339, 31)
        Me.lbl_api_key.TabIndex = 8
        Me.lbl_api_key.Text = "x"
        Me.lbl_api_key.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_F_options_1
        '
        Me.lbl_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_1.Location = New System.Drawing.Point(0, 354)
        Me.lbl_F_options_1.Name = "lbl_F_options_1"
        Me.lbl_F_options_1.Size = New System.Drawing.Size(499, 26)
        Me.lbl_F_options_1.TabIndex = 40
        Me.lbl_F_options_1.Text = "x F4 - Korisničko ime    F6 - Lozinka"
        Me.lbl_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_F_options_2
        '
        Me.lbl_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_2.Location = New System.Drawing.Point(0, 380)
        Me.lbl_F_options_2.Name = "lbl_F_options_2"
        Me.lbl_F_options_2.Size = New System.Drawing.Size(499, 26)
        Me.lbl_F_options_2.TabIndex = 41
        Me.lbl_F_options_2.Text = "x F8 - Email    F9 - API ključ    ESC - Izlaz"
        Me.lbl_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_KorisnickoIme
        '
        Me.UltraButton_KorisnickoIme.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KorisnickoIme.Appearance = Appearance1
        Me.UltraButton_KorisnickoIme.Location = New System.Drawing.Point(7, 354)
        Me.UltraButton_KorisnickoIme.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_KorisnickoIme.Name = "UltraButton_KorisnickoIme"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KorisnickoIme.PressedAppearance = Appearance2
        Me.UltraButton_KorisnickoIme.Size = New System.Drawing.Size(158, 72)
        Me.UltraButton_KorisnickoIme.TabIndex = 50
        Me.UltraButton_KorisnickoIme.Text = "xKorisničko ime"
        Me.UltraButton_KorisnickoIme.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Lozinka
        '
        Me.UltraButton_Lozinka.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Lozinka.Appearance = Appearance3
        Me.UltraButton_Lozinka.Location = New System.Drawing.Point(170, 354)
        Me.UltraButton_Lozinka.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_Lozinka.Name = "UltraButton_Lozinka"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Lozinka.PressedAppearance = Appearance4
        Me.UltraButton_Lozinka.Size = New System.Drawing.Size(158, 72)
        Me.UltraButton_Lozinka.TabIndex = 51
        Me.UltraButton_Lozinka.Text = "xLozinka"
        Me.UltraButton_Lozinka.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Email
        '
        Me.UltraButton_Email.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Email.Appearance = Appearance5
        Me.UltraButton_Email.Location = New System.Drawing.Point(333, 354)
        Me.UltraButton_Email.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_Email.Name = "UltraButton_Email"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Email.PressedAppearance = Appearance6
        Me.UltraButton_Email.Size = New System.Drawing.Size(158, 72)
        Me.UltraButton_Email.TabIndex = 52
        Me.UltraButton_Email.Text = "xEmail"
        Me.UltraButton_Email.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_ApiKey
        '
        Me.UltraButton_ApiKey.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_ApiKey.Appearance = Appearance7
        Me.UltraButton_ApiKey.Location = New System.Drawing.Point(7, 431)
        Me.UltraButton_ApiKey.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_ApiKey.Name = "UltraButton_ApiKey"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_ApiKey.PressedAppearance = Appearance8
        Me.UltraButton_ApiKey.Size = New System.Drawing.Size(336, 72)
        Me.UltraButton_ApiKey.TabIndex = 60
        Me.UltraButton_ApiKey.Text = "xAPI ključ"
        Me.UltraButton_ApiKey.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.ForeColor = System.Drawing.Color.White
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance9
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(348, 431)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance10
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
        'frm_Service_Pod_ExtSus_ERACUN_EPOSLOVANJE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(499, 511)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_stat1)
        Me.Controls.Add(Me.lbl_korisnicko_ime)
        Me.Controls.Add(Me.lbl_stat2)
        Me.Controls.Add(Me.lbl_lozinka)
        Me.Controls.Add(Me.lbl_stat3)
        Me.Controls.Add(Me.lbl_email)
        Me.Controls.Add(Me.lbl_stat4)
        Me.Controls.Add(Me.lbl_api_key)
        Me.Controls.Add(Me.lbl_F_options_1)
        Me.Controls.Add(Me.lbl_F_options_2)
        Me.Controls.Add(Me.UltraButton_KorisnickoIme)
        Me.Controls.Add(Me.UltraButton_Lozinka)
        Me.Controls.Add(Me.UltraButton_Email)
        Me.Controls.Add(Me.UltraButton_ApiKey)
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
        Me.Name = "frm_Service_Pod_ExtSus_ERACUN_EPOSLOVANJE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_Pod_ExtSus_ERACUN_EPOSLOVANJE"
        CType(Me.picbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1 As System.Windows.Forms.Label
    Friend WithEvents lbl_korisnicko_ime As System.Windows.Forms.Label
    Friend WithEvents lbl_stat2 As System.Windows.Forms.Label
    Friend WithEvents lbl_lozinka As System.Windows.Forms.Label
    Friend WithEvents lbl_stat3 As System.Windows.Forms.Label
    Friend WithEvents lbl_email As System.Windows.Forms.Label
    Friend WithEvents lbl_stat4 As System.Windows.Forms.Label
    Friend WithEvents lbl_api_key As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_KorisnickoIme As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Lozinka As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Email As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_ApiKey As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picbox As System.Windows.Forms.PictureBox
End Class
