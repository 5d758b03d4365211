<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Konverzija_OTVARANJE_GODINE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Konverzija_OTVARANJE_GODINE))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btn_Option_BEZ_ZAOKRUZIVANJA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_ZAOKRUZIVAJE_DESETICE = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_EXIT = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_headline_1 = New System.Windows.Forms.Label()
        Me.lbl_headline_2 = New System.Windows.Forms.Label()
        Me.lbl_description_4 = New System.Windows.Forms.Label()
        Me.lbl_description_1 = New System.Windows.Forms.Label()
        Me.lbl_description_2 = New System.Windows.Forms.Label()
        Me.lbl_btn_desc_1 = New System.Windows.Forms.Label()
        Me.lbl_btn_desc_2 = New System.Windows.Forms.Label()
        Me.lbl_btn_desc_3 = New System.Windows.Forms.Label()
        Me.lbl_btn_desc_4 = New System.Windows.Forms.Label()
        Me.lbl_description_3 = New System.Windows.Forms.Label()
        Me.picbox_main = New System.Windows.Forms.PictureBox()
        CType(Me.picbox_main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_Option_BEZ_ZAOKRUZIVANJA
        '
        Me.btn_Option_BEZ_ZAOKRUZIVANJA.AcceptsFocus = False
        Me.btn_Option_BEZ_ZAOKRUZIVANJA.AccessibleDescription = ""
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.Image = CType(resources.GetObject("Appearance87.Image"), Object)
        Me.btn_Option_BEZ_ZAOKRUZIVANJA.Appearance = Appearance1
        Me.btn_Option_BEZ_ZAOKRUZIVANJA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_BEZ_ZAOKRUZIVANJA.Location = New System.Drawing.Point(13, 265)
        Me.btn_Option_BEZ_ZAOKRUZIVANJA.Name = "btn_Option_BEZ_ZAOKRUZIVANJA"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_BEZ_ZAOKRUZIVANJA.PressedAppearance = Appearance2
        Me.btn_Option_BEZ_ZAOKRUZIVANJA.Size = New System.Drawing.Size(532, 64)
        Me.btn_Option_BEZ_ZAOKRUZIVANJA.TabIndex = 6
        Me.btn_Option_BEZ_ZAOKRUZIVANJA.Text = "Bez zaokruživanja cijene"
        Me.btn_Option_BEZ_ZAOKRUZIVANJA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_ZAOKRUZIVAJE_DESETICE
        '
        Me.btn_Option_ZAOKRUZIVAJE_DESETICE.AcceptsFocus = False
        Me.btn_Option_ZAOKRUZIVAJE_DESETICE.AccessibleDescription = ""
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.Image = CType(resources.GetObject("Appearance89.Image"), Object)
        Me.btn_Option_ZAOKRUZIVAJE_DESETICE.Appearance = Appearance3
        Me.btn_Option_ZAOKRUZIVAJE_DESETICE.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_ZAOKRUZIVAJE_DESETICE.Location = New System.Drawing.Point(13, 335)
        Me.btn_Option_ZAOKRUZIVAJE_DESETICE.Name = "btn_Option_ZAOKRUZIVAJE_DESETICE"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_ZAOKRUZIVAJE_DESETICE.PressedAppearance = Appearance4
        Me.btn_Option_ZAOKRUZIVAJE_DESETICE.Size = New System.Drawing.Size(532, 64)
        Me.btn_Option_ZAOKRUZIVAJE_DESETICE.TabIndex = 8
        Me.btn_Option_ZAOKRUZIVAJE_DESETICE.Text = "Zaokruživanje na desetice"
        Me.btn_Option_ZAOKRUZIVAJE_DESETICE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_ZAOKRUZIVAJE_PEDESETICE
        '
        Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.AcceptsFocus = False
        Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.AccessibleDescription = ""
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.Image = CType(resources.GetObject("Appearance91.Image"), Object)
        Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.Appearance = Appearance5
        Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.Location = New System.Drawing.Point(13, 405)
        Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.Name = "btn_Option_ZAOKRUZIVAJE_PEDESETICE"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.PressedAppearance = Appearance8
        Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.Size = New System.Drawing.Size(532, 64)
        Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.TabIndex = 10
        Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.Text = "Zaokruživanje na pedesetice"
        Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ
        '
        Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.AcceptsFocus = False
        Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.AccessibleDescription = ""
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.Image = CType(resources.GetObject("Appearance93.Image"), Object)
        Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.Appearance = Appearance6
        Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.Location = New System.Drawing.Point(13, 475)
        Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.Name = "btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ"
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.PressedAppearance = Appearance9
        Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.Size = New System.Drawing.Size(532, 64)
        Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.TabIndex = 12
        Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.Text = "Zaokruživanje na cijeli broj"
        Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_EXIT
        '
        Me.btn_Option_EXIT.AcceptsFocus = False
        Appearance7.BackColor = System.Drawing.Color.SteelBlue
        Appearance7.BackColor2 = System.Drawing.Color.Black
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_Option_EXIT.Appearance = Appearance7
        Me.btn_Option_EXIT.BackColorInternal = System.Drawing.Color.Gray
        Me.btn_Option_EXIT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Option_EXIT.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_EXIT.Location = New System.Drawing.Point(13, 545)
        Me.btn_Option_EXIT.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_Option_EXIT.Name = "btn_Option_EXIT"
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Option_EXIT.PressedAppearance = Appearance10
        Me.btn_Option_EXIT.Size = New System.Drawing.Size(532, 64)
        Me.btn_Option_EXIT.TabIndex = 14
        Me.btn_Option_EXIT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_headline_1
        '
        Me.lbl_headline_1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_headline_1.ForeColor = System.Drawing.Color.Red
        Me.lbl_headline_1.Location = New System.Drawing.Point(4, 6)
        Me.lbl_headline_1.Name = "lbl_headline_1"
        Me.lbl_headline_1.Size = New System.Drawing.Size(655, 70)
        Me.lbl_headline_1.TabIndex = 0
        Me.lbl_headline_1.Text = "PROČITATI PAŽLJIVO PRIJE ODABIRA JEDNE OD PONUĐENIH OPCIJA KONVERZIJE CIJENA!"
        Me.lbl_headline_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_headline_2
        '
        Me.lbl_headline_2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_headline_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_headline_2.Location = New System.Drawing.Point(4, 77)
        Me.lbl_headline_2.Name = "lbl_headline_2"
        Me.lbl_headline_2.Size = New System.Drawing.Size(655, 28)
        Me.lbl_headline_2.TabIndex = 1
        Me.lbl_headline_2.Text = "Od 1. Siječnja 2023 godine euro postaje službena valuta u Republici Hrvatskoj!"
        Me.lbl_headline_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description_4
        '
        Me.lbl_description_4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description_4.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_description_4.Location = New System.Drawing.Point(4, 106)
        Me.lbl_description_4.Name = "lbl_description_4"
        Me.lbl_description_4.Size = New System.Drawing.Size(655, 40)
        Me.lbl_description_4.TabIndex = 2
        Me.lbl_description_4.Text = "Blue POS će na dan uvođenja eura automatski provesti konverziju cijena svih artik" & _
    "la u cjeniku po fiksnom tečaju konverzije koji iznosi 1 euro = 7,53450 kuna."
        Me.lbl_description_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description_1
        '
        Me.lbl_description_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description_1.ForeColor = System.Drawing.Color.LightGray
        Me.lbl_description_1.Location = New System.Drawing.Point(4, 216)
        Me.lbl_description_1.Name = "lbl_description_1"
        Me.lbl_description_1.Size = New System.Drawing.Size(655, 44)
        Me.lbl_description_1.TabIndex = 5
        Me.lbl_description_1.Text = "Blue POS pruža nekoliko mogućnosti zaokruživanja cijena prilikom konverzije. Paž" & _
    "ljivo pročitajte ponuđene opcije te odaberite onu konverziju koja je najbolja za" & _
    " vaše buduće poslovanje."
        Me.lbl_description_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description_2
        '
        Me.lbl_description_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description_2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_description_2.Location = New System.Drawing.Point(4, 147)
        Me.lbl_description_2.Name = "lbl_description_2"
        Me.lbl_description_2.Size = New System.Drawing.Size(655, 24)
        Me.lbl_description_2.TabIndex = 3
        Me.lbl_description_2.Text = "Isto tako izvršit će se konverzija nabavnih i prodajnih cijena početnog stanja te" & _
    " početne primke u 2023 godini."
        Me.lbl_description_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_btn_desc_1
        '
        Me.lbl_btn_desc_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_btn_desc_1.ForeColor = System.Drawing.Color.White
        Me.lbl_btn_desc_1.Location = New System.Drawing.Point(551, 265)
        Me.lbl_btn_desc_1.Name = "lbl_btn_desc_1"
        Me.lbl_btn_desc_1.Size = New System.Drawing.Size(367, 64)
        Me.lbl_btn_desc_1.TabIndex = 7
        Me.lbl_btn_desc_1.Text = "Opcija konverzije cijena u EURO po fiksom tečaju bez zaokruživanja cijena."
        Me.lbl_btn_desc_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_btn_desc_2
        '
        Me.lbl_btn_desc_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_btn_desc_2.ForeColor = System.Drawing.Color.White
        Me.lbl_btn_desc_2.Location = New System.Drawing.Point(551, 335)
        Me.lbl_btn_desc_2.Name = "lbl_btn_desc_2"
        Me.lbl_btn_desc_2.Size = New System.Drawing.Size(367, 64)
        Me.lbl_btn_desc_2.TabIndex = 9
        Me.lbl_btn_desc_2.Text = "Opcija konverzije cijena u EURO sa zaokruživanjem desetice. Primjeri konvezije su" & _
    " 1.40, 1.50, 1.60, 1.70, 1.80, itd."
        Me.lbl_btn_desc_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_btn_desc_3
        '
        Me.lbl_btn_desc_3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_btn_desc_3.ForeColor = System.Drawing.Color.White
        Me.lbl_btn_desc_3.Location = New System.Drawing.Point(551, 405)
        Me.lbl_btn_desc_3.Name = "lbl_btn_desc_3"
        Me.lbl_btn_desc_3.Size = New System.Drawing.Size(367, 64)
        Me.lbl_btn_desc_3.TabIndex = 11
        Me.lbl_btn_desc_3.Text = "Opcija konverzije cijena u EURO sa zaokruživanjem pedesetice. Primjeri konvezije " & _
    "su 0.50, 1.00, 1.50, 2.00, 2.50 itd."
        Me.lbl_btn_desc_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_btn_desc_4
        '
        Me.lbl_btn_desc_4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_btn_desc_4.ForeColor = System.Drawing.Color.White
        Me.lbl_btn_desc_4.Location = New System.Drawing.Point(551, 475)
        Me.lbl_btn_desc_4.Name = "lbl_btn_desc_4"
        Me.lbl_btn_desc_4.Size = New System.Drawing.Size(367, 64)
        Me.lbl_btn_desc_4.TabIndex = 13
        Me.lbl_btn_desc_4.Text = "Opcija konverzije cijena u EURO sa zaokruživanjem na cijeli broj u Eurima. Primje" & _
    "ri konvezije su 1.00, 2.00, 3.00, 4.00, 5.00 itd."
        Me.lbl_btn_desc_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_description_3
        '
        Me.lbl_description_3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description_3.ForeColor = System.Drawing.Color.Silver
        Me.lbl_description_3.Location = New System.Drawing.Point(4, 172)
        Me.lbl_description_3.Name = "lbl_description_3"
        Me.lbl_description_3.Size = New System.Drawing.Size(655, 43)
        Me.lbl_description_3.TabIndex = 4
        Me.lbl_description_3.Text = "NAPOMENA! NAKON KONVERZIJE, KORISNIK MOŽE OTVORITI LISTU ARTIKALA TE MANUALNO IZM" & _
    "JENITI CIJENU SPECIFIČNOG ARTIKLA SUKLADNO VAŽEĆEM CJENIKU."
        Me.lbl_description_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picbox_main
        '
        Me.picbox_main.Image = CType(resources.GetObject("picbox_main.Image"), System.Drawing.Image)
        Me.picbox_main.Location = New System.Drawing.Point(662, 5)
        Me.picbox_main.Name = "picbox_main"
        Me.picbox_main.Size = New System.Drawing.Size(256, 256)
        Me.picbox_main.TabIndex = 15
        Me.picbox_main.TabStop = False
        '
        'Frm_Konverzija_OTVARANJE_GODINE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(924, 619)
        Me.Controls.Add(Me.picbox_main)
        Me.Controls.Add(Me.lbl_description_3)
        Me.Controls.Add(Me.lbl_btn_desc_4)
        Me.Controls.Add(Me.lbl_btn_desc_3)
        Me.Controls.Add(Me.lbl_btn_desc_2)
        Me.Controls.Add(Me.lbl_btn_desc_1)
        Me.Controls.Add(Me.lbl_description_2)
        Me.Controls.Add(Me.lbl_description_4)
        Me.Controls.Add(Me.lbl_description_1)
        Me.Controls.Add(Me.lbl_headline_2)
        Me.Controls.Add(Me.lbl_headline_1)
        Me.Controls.Add(Me.btn_Option_BEZ_ZAOKRUZIVANJA)
        Me.Controls.Add(Me.btn_Option_ZAOKRUZIVAJE_DESETICE)
        Me.Controls.Add(Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE)
        Me.Controls.Add(Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ)
        Me.Controls.Add(Me.btn_Option_EXIT)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Konverzija_OTVARANJE_GODINE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "KONVERZIJA NA EURO"
        CType(Me.picbox_main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Option_BEZ_ZAOKRUZIVANJA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_ZAOKRUZIVAJE_DESETICE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_ZAOKRUZIVAJE_PEDESETICE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_EXIT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_headline_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_headline_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_description_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_description_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_description_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_btn_desc_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_btn_desc_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_btn_desc_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_btn_desc_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_description_3 As System.Windows.Forms.Label
    Friend WithEvents picbox_main As System.Windows.Forms.PictureBox
End Class
