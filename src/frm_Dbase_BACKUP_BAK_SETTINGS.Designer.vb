<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Dbase_BACKUP_BAK_SETTINGS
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
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Dbase_BACKUP_BAK_SETTINGS))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options_2 = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_stat1 = New System.Windows.Forms.Label()
        Me.lbl_destination_dir = New System.Windows.Forms.Label()
        Me.UltraButton_IzradiKopiju_BAK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Change_DestinationDir = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options_1 = New System.Windows.Forms.Label()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_stat5 = New System.Windows.Forms.Label()
        Me.lbl_db_password = New System.Windows.Forms.Label()
        Me.lbl_stat4 = New System.Windows.Forms.Label()
        Me.lbl_db_user = New System.Windows.Forms.Label()
        Me.lbl_stat2 = New System.Windows.Forms.Label()
        Me.lbl_stat3 = New System.Windows.Forms.Label()
        Me.lbl_db_name = New System.Windows.Forms.Label()
        Me.lbl_db_address = New System.Windows.Forms.Label()
        Me.lbl_DA_NE = New System.Windows.Forms.Label()
        Me.lbl_stat6 = New System.Windows.Forms.Label()
        Me.UltraButton_Turn_On_Off = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_IzradiKopiju_GZIP = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_stat7 = New System.Windows.Forms.Label()
        Me.lbl_format = New System.Windows.Forms.Label()
        Me.UltraButton_Change_Format = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_napomena = New System.Windows.Forms.Label()
        Me.PictureBoxMain = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBoxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance7
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(688, 613)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance2
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(130, 72)
        Me.UltraButton_Cancel.TabIndex = 20
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 665)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(828, 26)
        Me.lab_F_options_2.TabIndex = 14
        Me.lab_F_options_2.Text = " ESC - Izlaz"
        Me.lab_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(8, 3)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(676, 128)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x OPCIJA KREIRANJA SIGURNOSNE MDF KOPIJE BAZE PODATAKA"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat1
        '
        Me.lbl_stat1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1.Location = New System.Drawing.Point(7, 511)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_stat1.Size = New System.Drawing.Size(509, 31)
        Me.lbl_stat1.TabIndex = 12
        Me.lbl_stat1.Text = "x Odredisna datoteka:"
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_destination_dir
        '
        Me.lbl_destination_dir.AutoEllipsis = True
        Me.lbl_destination_dir.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_destination_dir.Location = New System.Drawing.Point(7, 543)
        Me.lbl_destination_dir.Name = "lbl_destination_dir"
        Me.lbl_destination_dir.Size = New System.Drawing.Size(811, 63)
        Me.lbl_destination_dir.TabIndex = 13
        Me.lbl_destination_dir.Text = "x C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Data"
        '
        'UltraButton_IzradiKopiju_BAK
        '
        Me.UltraButton_IzradiKopiju_BAK.AcceptsFocus = False
        Me.UltraButton_IzradiKopiju_BAK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzradiKopiju_BAK.Appearance = Appearance11
        Me.UltraButton_IzradiKopiju_BAK.Location = New System.Drawing.Point(416, 613)
        Me.UltraButton_IzradiKopiju_BAK.Name = "UltraButton_IzradiKopiju_BAK"
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzradiKopiju_BAK.PressedAppearance = Appearance3
        Me.UltraButton_IzradiKopiju_BAK.Size = New System.Drawing.Size(130, 72)
        Me.UltraButton_IzradiKopiju_BAK.TabIndex = 18
        Me.UltraButton_IzradiKopiju_BAK.Text = "xIzradi BAK kopiju"
        Me.UltraButton_IzradiKopiju_BAK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Change_DestinationDir
        '
        Me.UltraButton_Change_DestinationDir.AcceptsFocus = False
        Me.UltraButton_Change_DestinationDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Change_DestinationDir.Appearance = Appearance4
        Me.UltraButton_Change_DestinationDir.Location = New System.Drawing.Point(144, 613)
        Me.UltraButton_Change_DestinationDir.Name = "UltraButton_Change_DestinationDir"
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Change_DestinationDir.PressedAppearance = Appearance5
        Me.UltraButton_Change_DestinationDir.Size = New System.Drawing.Size(130, 72)
        Me.UltraButton_Change_DestinationDir.TabIndex = 17
        Me.UltraButton_Change_DestinationDir.Text = "xIzmjena odredisne datoteke"
        Me.UltraButton_Change_DestinationDir.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 639)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(828, 26)
        Me.lab_F_options_1.TabIndex = 15
        Me.lab_F_options_1.Text = " ESC - Izlaz"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_description.Location = New System.Drawing.Point(8, 133)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_description.Size = New System.Drawing.Size(810, 91)
        Me.lbl_description.TabIndex = 1
        Me.lbl_description.Text = resources.GetString("lbl_description.Text")
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat5
        '
        Me.lbl_stat5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat5.Location = New System.Drawing.Point(12, 481)
        Me.lbl_stat5.Name = "lbl_stat5"
        Me.lbl_stat5.Size = New System.Drawing.Size(169, 20)
        Me.lbl_stat5.TabIndex = 10
        Me.lbl_stat5.Text = "x Lozinka:"
        Me.lbl_stat5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_db_password
        '
        Me.lbl_db_password.AutoEllipsis = True
        Me.lbl_db_password.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_db_password.Location = New System.Drawing.Point(187, 481)
        Me.lbl_db_password.Name = "lbl_db_password"
        Me.lbl_db_password.Size = New System.Drawing.Size(631, 20)
        Me.lbl_db_password.TabIndex = 11
        Me.lbl_db_password.Text = "1234567890"
        Me.lbl_db_password.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat4
        '
        Me.lbl_stat4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat4.Location = New System.Drawing.Point(12, 460)
        Me.lbl_stat4.Name = "lbl_stat4"
        Me.lbl_stat4.Size = New System.Drawing.Size(169, 20)
        Me.lbl_stat4.TabIndex = 8
        Me.lbl_stat4.Text = "x Korisnicko ime:"
        Me.lbl_stat4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_db_user
        '
        Me.lbl_db_user.AutoEllipsis = True
        Me.lbl_db_user.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_db_user.Location = New System.Drawing.Point(187, 460)
        Me.lbl_db_user.Name = "lbl_db_user"
        Me.lbl_db_user.Size = New System.Drawing.Size(631, 20)
        Me.lbl_db_user.TabIndex = 9
        Me.lbl_db_user.Text = "1234567890"
        Me.lbl_db_user.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat2
        '
        Me.lbl_stat2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2.Location = New System.Drawing.Point(12, 418)
        Me.lbl_stat2.Name = "lbl_stat2"
        Me.lbl_stat2.Size = New System.Drawing.Size(169, 20)
        Me.lbl_stat2.TabIndex = 3
        Me.lbl_stat2.Text = "x Adresa baze podataka:"
        Me.lbl_stat2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat3
        '
        Me.lbl_stat3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat3.Location = New System.Drawing.Point(12, 439)
        Me.lbl_stat3.Name = "lbl_stat3"
        Me.lbl_stat3.Size = New System.Drawing.Size(169, 20)
        Me.lbl_stat3.TabIndex = 5
        Me.lbl_stat3.Text = "x Naziv baze podataka:"
        Me.lbl_stat3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_db_name
        '
        Me.lbl_db_name.AutoEllipsis = True
        Me.lbl_db_name.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_db_name.Location = New System.Drawing.Point(187, 439)
        Me.lbl_db_name.Name = "lbl_db_name"
        Me.lbl_db_name.Size = New System.Drawing.Size(631, 20)
        Me.lbl_db_name.TabIndex = 6
        Me.lbl_db_name.Text = "1234567890"
        Me.lbl_db_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_db_address
        '
        Me.lbl_db_address.AutoEllipsis = True
        Me.lbl_db_address.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_db_address.Location = New System.Drawing.Point(187, 418)
        Me.lbl_db_address.Name = "lbl_db_address"
        Me.lbl_db_address.Size = New System.Drawing.Size(631, 20)
        Me.lbl_db_address.TabIndex = 4
        Me.lbl_db_address.Text = "1234567890"
        Me.lbl_db_address.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DA_NE
        '
        Me.lbl_DA_NE.AutoEllipsis = True
        Me.lbl_DA_NE.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_DA_NE.Location = New System.Drawing.Point(430, 307)
        Me.lbl_DA_NE.Name = "lbl_DA_NE"
        Me.lbl_DA_NE.Size = New System.Drawing.Size(388, 63)
        Me.lbl_DA_NE.TabIndex = 7
        Me.lbl_DA_NE.Text = "x DA"
        '
        'lbl_stat6
        '
        Me.lbl_stat6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat6.Location = New System.Drawing.Point(12, 307)
        Me.lbl_stat6.Name = "lbl_stat6"
        Me.lbl_stat6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_stat6.Size = New System.Drawing.Size(415, 63)
        Me.lbl_stat6.TabIndex = 2
        Me.lbl_stat6.Text = "x Koristenje opcije automatskog arhiviranja prilikom izlaza iz programa:"
        Me.lbl_stat6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Turn_On_Off
        '
        Me.UltraButton_Turn_On_Off.AcceptsFocus = False
        Me.UltraButton_Turn_On_Off.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Turn_On_Off.Appearance = Appearance1
        Me.UltraButton_Turn_On_Off.Location = New System.Drawing.Point(8, 613)
        Me.UltraButton_Turn_On_Off.Name = "UltraButton_Turn_On_Off"
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Turn_On_Off.PressedAppearance = Appearance15
        Me.UltraButton_Turn_On_Off.Size = New System.Drawing.Size(130, 72)
        Me.UltraButton_Turn_On_Off.TabIndex = 16
        Me.UltraButton_Turn_On_Off.Text = "x Ukljuci / Iskljuci opciju"
        Me.UltraButton_Turn_On_Off.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_IzradiKopiju_GZIP
        '
        Me.UltraButton_IzradiKopiju_GZIP.AcceptsFocus = False
        Me.UltraButton_IzradiKopiju_GZIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzradiKopiju_GZIP.Appearance = Appearance13
        Me.UltraButton_IzradiKopiju_GZIP.Location = New System.Drawing.Point(552, 613)
        Me.UltraButton_IzradiKopiju_GZIP.Name = "UltraButton_IzradiKopiju_GZIP"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzradiKopiju_GZIP.PressedAppearance = Appearance6
        Me.UltraButton_IzradiKopiju_GZIP.Size = New System.Drawing.Size(130, 72)
        Me.UltraButton_IzradiKopiju_GZIP.TabIndex = 19
        Me.UltraButton_IzradiKopiju_GZIP.Text = "xIzradi GZIP kopiju"
        Me.UltraButton_IzradiKopiju_GZIP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_stat7
        '
        Me.lbl_stat7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat7.Location = New System.Drawing.Point(12, 371)
        Me.lbl_stat7.Name = "lbl_stat7"
        Me.lbl_stat7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_stat7.Size = New System.Drawing.Size(415, 42)
        Me.lbl_stat7.TabIndex = 21
        Me.lbl_stat7.Text = "x Format kreirane sigurnosne kopije:"
        Me.lbl_stat7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_format
        '
        Me.lbl_format.AutoEllipsis = True
        Me.lbl_format.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_format.Location = New System.Drawing.Point(434, 371)
        Me.lbl_format.Name = "lbl_format"
        Me.lbl_format.Size = New System.Drawing.Size(384, 42)
        Me.lbl_format.TabIndex = 22
        Me.lbl_format.Text = "x GZIP"
        '
        'UltraButton_Change_Format
        '
        Me.UltraButton_Change_Format.AcceptsFocus = False
        Me.UltraButton_Change_Format.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Change_Format.Appearance = Appearance8
        Me.UltraButton_Change_Format.Location = New System.Drawing.Point(280, 613)
        Me.UltraButton_Change_Format.Name = "UltraButton_Change_Format"
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Change_Format.PressedAppearance = Appearance9
        Me.UltraButton_Change_Format.Size = New System.Drawing.Size(130, 72)
        Me.UltraButton_Change_Format.TabIndex = 26
        Me.UltraButton_Change_Format.Text = "xIzmjena formata"
        Me.UltraButton_Change_Format.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_napomena
        '
        Me.lbl_napomena.ForeColor = System.Drawing.Color.Red
        Me.lbl_napomena.Location = New System.Drawing.Point(8, 225)
        Me.lbl_napomena.Name = "lbl_napomena"
        Me.lbl_napomena.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_napomena.Size = New System.Drawing.Size(810, 80)
        Me.lbl_napomena.TabIndex = 27
        Me.lbl_napomena.Text = resources.GetString("lbl_napomena.Text")
        Me.lbl_napomena.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxMain
        '
        Me.PictureBoxMain.Image = CType(resources.GetObject("PictureBoxMain.Image"), System.Drawing.Image)
        Me.PictureBoxMain.Location = New System.Drawing.Point(690, 2)
        Me.PictureBoxMain.Name = "PictureBoxMain"
        Me.PictureBoxMain.Size = New System.Drawing.Size(128, 128)
        Me.PictureBoxMain.TabIndex = 20
        Me.PictureBoxMain.TabStop = False
        '
        'frm_Dbase_BACKUP_BAK_SETTINGS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(825, 691)
        Me.Controls.Add(Me.lbl_napomena)
        Me.Controls.Add(Me.UltraButton_Change_Format)
        Me.Controls.Add(Me.lbl_format)
        Me.Controls.Add(Me.lbl_stat7)
        Me.Controls.Add(Me.UltraButton_IzradiKopiju_GZIP)
        Me.Controls.Add(Me.PictureBoxMain)
        Me.Controls.Add(Me.UltraButton_Turn_On_Off)
        Me.Controls.Add(Me.lbl_DA_NE)
        Me.Controls.Add(Me.lbl_stat6)
        Me.Controls.Add(Me.lbl_stat5)
        Me.Controls.Add(Me.lbl_db_password)
        Me.Controls.Add(Me.lbl_stat4)
        Me.Controls.Add(Me.lbl_db_user)
        Me.Controls.Add(Me.lbl_stat2)
        Me.Controls.Add(Me.lbl_stat3)
        Me.Controls.Add(Me.lbl_db_name)
        Me.Controls.Add(Me.lbl_db_address)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.UltraButton_Change_DestinationDir)
        Me.Controls.Add(Me.UltraButton_IzradiKopiju_BAK)
        Me.Controls.Add(Me.lbl_stat1)
        Me.Controls.Add(Me.lbl_destination_dir)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.lab_F_options_2)
        Me.Controls.Add(Me.lab_F_options_1)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Dbase_BACKUP_BAK_SETTINGS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Dbase_BACKUP_BAK_SETTINGS"
        CType(Me.PictureBoxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1 As System.Windows.Forms.Label
    Friend WithEvents lbl_destination_dir As System.Windows.Forms.Label
    Friend WithEvents UltraButton_IzradiKopiju_BAK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Change_DestinationDir As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_stat5 As System.Windows.Forms.Label
    Friend WithEvents lbl_db_password As System.Windows.Forms.Label
    Friend WithEvents lbl_stat4 As System.Windows.Forms.Label
    Friend WithEvents lbl_db_user As System.Windows.Forms.Label
    Friend WithEvents lbl_stat2 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat3 As System.Windows.Forms.Label
    Friend WithEvents lbl_db_name As System.Windows.Forms.Label
    Friend WithEvents lbl_db_address As System.Windows.Forms.Label
    Friend WithEvents lbl_DA_NE As System.Windows.Forms.Label
    Friend WithEvents lbl_stat6 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Turn_On_Off As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PictureBoxMain As System.Windows.Forms.PictureBox
    Friend WithEvents UltraButton_IzradiKopiju_GZIP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_stat7 As System.Windows.Forms.Label
    Friend WithEvents lbl_format As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Change_Format As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_napomena As System.Windows.Forms.Label
End Class
