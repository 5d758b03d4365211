<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Osnovno_TVRTKE_Item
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
        Me.lbl_stat1 = New System.Windows.Forms.Label()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.lbl_name = New System.Windows.Forms.Label()
        Me.lbl_stat2 = New System.Windows.Forms.Label()
        Me.txt_oib = New System.Windows.Forms.TextBox()
        Me.lbl_oib = New System.Windows.Forms.Label()
        Me.lbl_stat3 = New System.Windows.Forms.Label()
        Me.txt_sifra = New System.Windows.Forms.TextBox()
        Me.lbl_sifra = New System.Windows.Forms.Label()
        Me.lbl_stat4 = New System.Windows.Forms.Label()
        Me.txt_mb = New System.Windows.Forms.TextBox()
        Me.lbl_mb = New System.Windows.Forms.Label()
        Me.lbl_stat5 = New System.Windows.Forms.Label()
        Me.txt_porezni_broj = New System.Windows.Forms.TextBox()
        Me.lbl_porezni_broj = New System.Windows.Forms.Label()
        Me.lbl_stat6 = New System.Windows.Forms.Label()
        Me.txt_iban = New System.Windows.Forms.TextBox()
        Me.lbl_iban = New System.Windows.Forms.Label()
        Me.lbl_stat7 = New System.Windows.Forms.Label()
        Me.txt_address = New System.Windows.Forms.TextBox()
        Me.lbl_address = New System.Windows.Forms.Label()
        Me.lbl_stat8 = New System.Windows.Forms.Label()
        Me.txt_address_nr = New System.Windows.Forms.TextBox()
        Me.lbl_address_nr = New System.Windows.Forms.Label()
        Me.lbl_stat9 = New System.Windows.Forms.Label()
        Me.txt_postanski_broj = New System.Windows.Forms.TextBox()
        Me.lbl_postanski_broj = New System.Windows.Forms.Label()
        Me.lbl_stat10 = New System.Windows.Forms.Label()
        Me.txt_place = New System.Windows.Forms.TextBox()
        Me.lbl_place = New System.Windows.Forms.Label()
        Me.lbl_stat11 = New System.Windows.Forms.Label()
        Me.txt_drzava = New System.Windows.Forms.TextBox()
        Me.lbl_drzava = New System.Windows.Forms.Label()
        Me.lbl_stat12 = New System.Windows.Forms.Label()
        Me.txt_tel = New System.Windows.Forms.TextBox()
        Me.lbl_tel = New System.Windows.Forms.Label()
        Me.lbl_stat13 = New System.Windows.Forms.Label()
        Me.txt_email = New System.Windows.Forms.TextBox()
        Me.lbl_email = New System.Windows.Forms.Label()
        Me.lbl_stat14 = New System.Windows.Forms.Label()
        Me.txt_kontakt = New System.Windows.Forms.TextBox()
        Me.lbl_kontakt = New System.Windows.Forms.Label()
        Me.lbl_stat15 = New System.Windows.Forms.Label()
        Me.txt_odgoda = New System.Windows.Forms.TextBox()
        Me.lbl_odgoda = New System.Windows.Forms.Label()
        Me.lbl_stat16 = New System.Windows.Forms.Label()
        Me.txt_stop = New System.Windows.Forms.TextBox()
        Me.lbl_stop = New System.Windows.Forms.Label()
        Me.lbl_stat17 = New System.Windows.Forms.Label()
        Me.txt_note = New System.Windows.Forms.TextBox()
        Me.lbl_note = New System.Windows.Forms.Label()
        Me.lab_F_options_1 = New System.Windows.Forms.Label()
        Me.lab_F_options_2 = New System.Windows.Forms.Label()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lbl_stat1
        '
        Me.lbl_stat1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1.Location = New System.Drawing.Point(12, 6)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat1.TabIndex = 0
        Me.lbl_stat1.Text = "x Naziv:"
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_name
        '
        Me.txt_name.BackColor = System.Drawing.Color.White
        Me.txt_name.ForeColor = System.Drawing.Color.Black
        Me.txt_name.Location = New System.Drawing.Point(181, 7)
        Me.txt_name.MaxLength = 100
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(426, 30)
        Me.txt_name.TabIndex = 1
        Me.txt_name.Visible = False
        '
        'lbl_name
        '
        Me.lbl_name.AutoEllipsis = True
        Me.lbl_name.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_name.Location = New System.Drawing.Point(180, 6)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(434, 31)
        Me.lbl_name.TabIndex = 2
        Me.lbl_name.Text = "Text goes here"
        Me.lbl_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat2
        '
        Me.lbl_stat2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2.Location = New System.Drawing.Point(12, 42)
        Me.lbl_stat2.Name = "lbl_stat2"
        Me.lbl_stat2.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat2.TabIndex = 3
        Me.lbl_stat2.Text = "x OIB:"
        Me.lbl_stat2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_oib
        '
        Me.txt_oib.BackColor = System.Drawing.Color.White
        Me.txt_oib.ForeColor = System.Drawing.Color.Black
        Me.txt_oib.Location = New System.Drawing.Point(181, 43)
        Me.txt_oib.MaxLength = 25
        Me.txt_oib.Name = "txt_oib"
        Me.txt_oib.Size = New System.Drawing.Size(426, 30)
        Me.txt_oib.TabIndex = 4
        Me.txt_oib.Visible = False
        '
        'lbl_oib
        '
        Me.lbl_oib.AutoEllipsis = True
        Me.lbl_oib.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_oib.Location = New System.Drawing.Point(180, 42)
        Me.lbl_oib.Name = "lbl_oib"
        Me.lbl_oib.Size = New System.Drawing.Size(434, 31)
        Me.lbl_oib.TabIndex = 5
        Me.lbl_oib.Text = "Text goes here"
        Me.lbl_oib.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat3
        '
        Me.lbl_stat3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat3.Location = New System.Drawing.Point(12, 78)
        Me.lbl_stat3.Name = "lbl_stat3"
        Me.lbl_stat3.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat3.TabIndex = 6
        Me.lbl_stat3.Text = "x Šifra:"
        Me.lbl_stat3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_sifra
        '
        Me.txt_sifra.BackColor = System.Drawing.Color.White
        Me.txt_sifra.ForeColor = System.Drawing.Color.Black
        Me.txt_sifra.Location = New System.Drawing.Point(181, 79)
        Me.txt_sifra.MaxLength = 30
        Me.txt_sifra.Name = "txt_sifra"
        Me.txt_sifra.Size = New System.Drawing.Size(426, 30)
        Me.txt_sifra.TabIndex = 7
        Me.txt_sifra.Visible = False
        '
        'lbl_sifra
        '
        Me.lbl_sifra.AutoEllipsis = True
        Me.lbl_sifra.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_sifra.Location = New System.Drawing.Point(180, 78)
        Me.lbl_sifra.Name = "lbl_sifra"
        Me.lbl_sifra.Size = New System.Drawing.Size(434, 31)
        Me.lbl_sifra.TabIndex = 8
        Me.lbl_sifra.Text = "Text goes here"
        Me.lbl_sifra.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat4
        '
        Me.lbl_stat4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat4.Location = New System.Drawing.Point(12, 114)
        Me.lbl_stat4.Name = "lbl_stat4"
        Me.lbl_stat4.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat4.TabIndex = 9
        Me.lbl_stat4.Text = "x Matični broj:"
        Me.lbl_stat4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_mb
        '
        Me.txt_mb.BackColor = System.Drawing.Color.White
        Me.txt_mb.ForeColor = System.Drawing.Color.Black
        Me.txt_mb.Location = New System.Drawing.Point(181, 115)
        Me.txt_mb.MaxLength = 25
        Me.txt_mb.Name = "txt_mb"
        Me.txt_mb.Size = New System.Drawing.Size(426, 30)
        Me.txt_mb.TabIndex = 10
        Me.txt_mb.Visible = False
        '
        'lbl_mb
        '
        Me.lbl_mb.AutoEllipsis = True
        Me.lbl_mb.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_mb.Location = New System.Drawing.Point(180, 114)
        Me.lbl_mb.Name = "lbl_mb"
        Me.lbl_mb.Size = New System.Drawing.Size(434, 31)
        Me.lbl_mb.TabIndex = 11
        Me.lbl_mb.Text = "Text goes here"
        Me.lbl_mb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat5
        '
        Me.lbl_stat5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat5.Location = New System.Drawing.Point(12, 150)
        Me.lbl_stat5.Name = "lbl_stat5"
        Me.lbl_stat5.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat5.TabIndex = 12
        Me.lbl_stat5.Text = "x Porezni broj:"
        Me.lbl_stat5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_porezni_broj
        '
        Me.txt_porezni_broj.BackColor = System.Drawing.Color.White
        Me.txt_porezni_broj.ForeColor = System.Drawing.Color.Black
        Me.txt_porezni_broj.Location = New System.Drawing.Point(181, 151)
        Me.txt_porezni_broj.MaxLength = 50
        Me.txt_porezni_broj.Name = "txt_porezni_broj"
        Me.txt_porezni_broj.Size = New System.Drawing.Size(426, 30)
        Me.txt_porezni_broj.TabIndex = 13
        Me.txt_porezni_broj.Visible = False
        '
        'lbl_porezni_broj
        '
        Me.lbl_porezni_broj.AutoEllipsis = True
        Me.lbl_porezni_broj.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_porezni_broj.Location = New System.Drawing.Point(180, 150)
        Me.lbl_porezni_broj.Name = "lbl_porezni_broj"
        Me.lbl_porezni_broj.Size = New System.Drawing.Size(434, 31)
        Me.lbl_porezni_broj.TabIndex = 14
        Me.lbl_porezni_broj.Text = "Text goes here"
        Me.lbl_porezni_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat6
        '
        Me.lbl_stat6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat6.Location = New System.Drawing.Point(12, 186)
        Me.lbl_stat6.Name = "lbl_stat6"
        Me.lbl_stat6.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat6.TabIndex = 15
        Me.lbl_stat6.Text = "x IBAN:"
        Me.lbl_stat6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_iban
        '
        Me.txt_iban.BackColor = System.Drawing.Color.White
        Me.txt_iban.ForeColor = System.Drawing.Color.Black
        Me.txt_iban.Location = New System.Drawing.Point(181, 187)
        Me.txt_iban.MaxLength = 30
        Me.txt_iban.Name = "txt_iban"
        Me.txt_iban.Size = New System.Drawing.Size(426, 30)
        Me.txt_iban.TabIndex = 16
        Me.txt_iban.Visible = False
        '
        'lbl_iban
        '
        Me.lbl_iban.AutoEllipsis = True
        Me.lbl_iban.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_iban.Location = New System.Drawing.Point(180, 186)
        Me.lbl_iban.Name = "lbl_iban"
        Me.lbl_iban.Size = New System.Drawing.Size(434, 31)
        Me.lbl_iban.TabIndex = 17
        Me.lbl_iban.Text = "Text goes here"
        Me.lbl_iban.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat7
        '
        Me.lbl_stat7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat7.Location = New System.Drawing.Point(12, 222)
        Me.lbl_stat7.Name = "lbl_stat7"
        Me.lbl_stat7.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat7.TabIndex = 18
        Me.lbl_stat7.Text = "x Adresa:"
        Me.lbl_stat7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_address
        '
        Me.txt_address.BackColor = System.Drawing.Color.White
        Me.txt_address.ForeColor = System.Drawing.Color.Black
        Me.txt_address.Location = New System.Drawing.Point(181, 223)
        Me.txt_address.MaxLength = 50
        Me.txt_address.Name = "txt_address"
        Me.txt_address.Size = New System.Drawing.Size(426, 30)
        Me.txt_address.TabIndex = 19
        Me.txt_address.Visible = False
        '
        'lbl_address
        '
        Me.lbl_address.AutoEllipsis = True
        Me.lbl_address.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_address.Location = New System.Drawing.Point(180, 222)
        Me.lbl_address.Name = "lbl_address"
        Me.lbl_address.Size = New System.Drawing.Size(434, 31)
        Me.lbl_address.TabIndex = 20
        Me.lbl_address.Text = "Text goes here"
        Me.lbl_address.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat8
        '
        Me.lbl_stat8.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat8.Location = New System.Drawing.Point(12, 258)
        Me.lbl_stat8.Name = "lbl_stat8"
        Me.lbl_stat8.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat8.TabIndex = 21
        Me.lbl_stat8.Text = "x Kućni broj:"
        Me.lbl_stat8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_address_nr
        '
        Me.txt_address_nr.BackColor = System.Drawing.Color.White
        Me.txt_address_nr.ForeColor = System.Drawing.Color.Black
        Me.txt_address_nr.Location = New System.Drawing.Point(181, 259)
        Me.txt_address_nr.MaxLength = 10
        Me.txt_address_nr.Name = "txt_address_nr"
        Me.txt_address_nr.Size = New System.Drawing.Size(426, 30)
        Me.txt_address_nr.TabIndex = 22
        Me.txt_address_nr.Visible = False
        '
        'lbl_address_nr
        '
        Me.lbl_address_nr.AutoEllipsis = True
        Me.lbl_address_nr.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_address_nr.Location = New System.Drawing.Point(180, 258)
        Me.lbl_address_nr.Name = "lbl_address_nr"
        Me.lbl_address_nr.Size = New System.Drawing.Size(434, 31)
        Me.lbl_address_nr.TabIndex = 23
        Me.lbl_address_nr.Text = "Text goes here"
        Me.lbl_address_nr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat9
        '
        Me.lbl_stat9.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat9.Location = New System.Drawing.Point(12, 294)
        Me.lbl_stat9.Name = "lbl_stat9"
        Me.lbl_stat9.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat9.TabIndex = 24
        Me.lbl_stat9.Text = "x Poštanski broj:"
        Me.lbl_stat9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_postanski_broj
        '
        Me.txt_postanski_broj.BackColor = System.Drawing.Color.White
        Me.txt_postanski_broj.ForeColor = System.Drawing.Color.Black
        Me.txt_postanski_broj.Location = New System.Drawing.Point(181, 295)
        Me.txt_postanski_broj.MaxLength = 10
        Me.txt_postanski_broj.Name = "txt_postanski_broj"
        Me.txt_postanski_broj.Size = New System.Drawing.Size(426, 30)
        Me.txt_postanski_broj.TabIndex = 25
        Me.txt_postanski_broj.Visible = False
        '
        'lbl_postanski_broj
        '
        Me.lbl_postanski_broj.AutoEllipsis = True
        Me.lbl_postanski_broj.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_postanski_broj.Location = New System.Drawing.Point(180, 294)
        Me.lbl_postanski_broj.Name = "lbl_postanski_broj"
        Me.lbl_postanski_broj.Size = New System.Drawing.Size(434, 31)
        Me.lbl_postanski_broj.TabIndex = 26
        Me.lbl_postanski_broj.Text = "Text goes here"
        Me.lbl_postanski_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat10
        '
        Me.lbl_stat10.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat10.Location = New System.Drawing.Point(632, 6)
        Me.lbl_stat10.Name = "lbl_stat10"
        Me.lbl_stat10.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat10.TabIndex = 27
        Me.lbl_stat10.Text = "x Mjesto:"
        Me.lbl_stat10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_place
        '
        Me.txt_place.BackColor = System.Drawing.Color.White
        Me.txt_place.ForeColor = System.Drawing.Color.Black
        Me.txt_place.Location = New System.Drawing.Point(801, 7)
        Me.txt_place.MaxLength = 50
        Me.txt_place.Name = "txt_place"
        Me.txt_place.Size = New System.Drawing.Size(426, 30)
        Me.txt_place.TabIndex = 28
        Me.txt_place.Visible = False
        '
        'lbl_place
        '
        Me.lbl_place.AutoEllipsis = True
        Me.lbl_place.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_place.Location = New System.Drawing.Point(800, 6)
        Me.lbl_place.Name = "lbl_place"
        Me.lbl_place.Size = New System.Drawing.Size(434, 31)
        Me.lbl_place.TabIndex = 29
        Me.lbl_place.Text = "Text goes here"
        Me.lbl_place.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat11
        '
        Me.lbl_stat11.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat11.Location = New System.Drawing.Point(632, 42)
        Me.lbl_stat11.Name = "lbl_stat11"
        Me.lbl_stat11.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat11.TabIndex = 30
        Me.lbl_stat11.Text = "x Država:"
        Me.lbl_stat11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_drzava
        '
        Me.txt_drzava.BackColor = System.Drawing.Color.White
        Me.txt_drzava.ForeColor = System.Drawing.Color.Black
        Me.txt_drzava.Location = New System.Drawing.Point(801, 43)
        Me.txt_drzava.MaxLength = 50
        Me.txt_drzava.Name = "txt_drzava"
        Me.txt_drzava.Size = New System.Drawing.Size(426, 30)
        Me.txt_drzava.TabIndex = 31
        Me.txt_drzava.Visible = False
        '
        'lbl_drzava
        '
        Me.lbl_drzava.AutoEllipsis = True
        Me.lbl_drzava.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_drzava.Location = New System.Drawing.Point(800, 42)
        Me.lbl_drzava.Name = "lbl_drzava"
        Me.lbl_drzava.Size = New System.Drawing.Size(434, 31)
        Me.lbl_drzava.TabIndex = 32
        Me.lbl_drzava.Text = "Text goes here"
        Me.lbl_drzava.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat12
        '
        Me.lbl_stat12.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat12.Location = New System.Drawing.Point(632, 78)
        Me.lbl_stat12.Name = "lbl_stat12"
        Me.lbl_stat12.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat12.TabIndex = 33
        Me.lbl_stat12.Text = "x Telefon:"
        Me.lbl_stat12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_tel
        '
        Me.txt_tel.BackColor = System.Drawing.Color.White
        Me.txt_tel.ForeColor = System.Drawing.Color.Black
        Me.txt_tel.Location = New System.Drawing.Point(801, 79)
        Me.txt_tel.MaxLength = 15
        Me.txt_tel.Name = "txt_tel"
        Me.txt_tel.Size = New System.Drawing.Size(426, 30)
        Me.txt_tel.TabIndex = 34
        Me.txt_tel.Visible = False
        '
        'lbl_tel
        '
        Me.lbl_tel.AutoEllipsis = True
        Me.lbl_tel.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tel.Location = New System.Drawing.Point(800, 78)
        Me.lbl_tel.Name = "lbl_tel"
        Me.lbl_tel.Size = New System.Drawing.Size(434, 31)
        Me.lbl_tel.TabIndex = 35
        Me.lbl_tel.Text = "Text goes here"
        Me.lbl_tel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat13
        '
        Me.lbl_stat13.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat13.Location = New System.Drawing.Point(632, 114)
        Me.lbl_stat13.Name = "lbl_stat13"
        Me.lbl_stat13.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat13.TabIndex = 36
        Me.lbl_stat13.Text = "x E-mail:"
        Me.lbl_stat13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_email
        '
        Me.txt_email.BackColor = System.Drawing.Color.White
        Me.txt_email.ForeColor = System.Drawing.Color.Black
        Me.txt_email.Location = New System.Drawing.Point(801, 115)
        Me.txt_email.MaxLength = 50
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Size = New System.Drawing.Size(426, 30)
        Me.txt_email.TabIndex = 37
        Me.txt_email.Visible = False
        '
        'lbl_email
        '
        Me.lbl_email.AutoEllipsis = True
        Me.lbl_email.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_email.Location = New System.Drawing.Point(800, 114)
        Me.lbl_email.Name = "lbl_email"
        Me.lbl_email.Size = New System.Drawing.Size(434, 31)
        Me.lbl_email.TabIndex = 38
        Me.lbl_email.Text = "Text goes here"
        Me.lbl_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat14
        '
        Me.lbl_stat14.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat14.Location = New System.Drawing.Point(632, 150)
        Me.lbl_stat14.Name = "lbl_stat14"
        Me.lbl_stat14.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat14.TabIndex = 39
        Me.lbl_stat14.Text = "x Kontakt osoba:"
        Me.lbl_stat14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_kontakt
        '
        Me.txt_kontakt.BackColor = System.Drawing.Color.White
        Me.txt_kontakt.ForeColor = System.Drawing.Color.Black
        Me.txt_kontakt.Location = New System.Drawing.Point(801, 151)
        Me.txt_kontakt.MaxLength = 20
        Me.txt_kontakt.Name = "txt_kontakt"
        Me.txt_kontakt.Size = New System.Drawing.Size(426, 30)
        Me.txt_kontakt.TabIndex = 40
        Me.txt_kontakt.Visible = False
        '
        'lbl_kontakt
        '
        Me.lbl_kontakt.AutoEllipsis = True
        Me.lbl_kontakt.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kontakt.Location = New System.Drawing.Point(800, 150)
        Me.lbl_kontakt.Name = "lbl_kontakt"
        Me.lbl_kontakt.Size = New System.Drawing.Size(434, 31)
        Me.lbl_kontakt.TabIndex = 41
        Me.lbl_kontakt.Text = "Text goes here"
        Me.lbl_kontakt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat15
        '
        Me.lbl_stat15.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat15.Location = New System.Drawing.Point(632, 186)
        Me.lbl_stat15.Name = "lbl_stat15"
        Me.lbl_stat15.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat15.TabIndex = 42
        Me.lbl_stat15.Text = "x Odgoda plaćanja:"
        Me.lbl_stat15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_odgoda
        '
        Me.txt_odgoda.BackColor = System.Drawing.Color.White
        Me.txt_odgoda.ForeColor = System.Drawing.Color.Black
        Me.txt_odgoda.Location = New System.Drawing.Point(801, 187)
        Me.txt_odgoda.MaxLength = 5
        Me.txt_odgoda.Name = "txt_odgoda"
        Me.txt_odgoda.Size = New System.Drawing.Size(426, 30)
        Me.txt_odgoda.TabIndex = 43
        Me.txt_odgoda.Visible = False
        '
        'lbl_odgoda
        '
        Me.lbl_odgoda.AutoEllipsis = True
        Me.lbl_odgoda.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_odgoda.Location = New System.Drawing.Point(800, 186)
        Me.lbl_odgoda.Name = "lbl_odgoda"
        Me.lbl_odgoda.Size = New System.Drawing.Size(434, 31)
        Me.lbl_odgoda.TabIndex = 44
        Me.lbl_odgoda.Text = "Text goes here"
        Me.lbl_odgoda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat16
        '
        Me.lbl_stat16.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat16.Location = New System.Drawing.Point(632, 222)
        Me.lbl_stat16.Name = "lbl_stat16"
        Me.lbl_stat16.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat16.TabIndex = 45
        Me.lbl_stat16.Text = "x Stop lista (D/N):"
        Me.lbl_stat16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_stop
        '
        Me.txt_stop.BackColor = System.Drawing.Color.White
        Me.txt_stop.ForeColor = System.Drawing.Color.Black
        Me.txt_stop.Location = New System.Drawing.Point(801, 223)
        Me.txt_stop.MaxLength = 1
        Me.txt_stop.Name = "txt_stop"
        Me.txt_stop.Size = New System.Drawing.Size(426, 30)
        Me.txt_stop.TabIndex = 46
        Me.txt_stop.Visible = False
        '
        'lbl_stop
        '
        Me.lbl_stop.AutoEllipsis = True
        Me.lbl_stop.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stop.Location = New System.Drawing.Point(800, 222)
        Me.lbl_stop.Name = "lbl_stop"
        Me.lbl_stop.Size = New System.Drawing.Size(434, 31)
        Me.lbl_stop.TabIndex = 47
        Me.lbl_stop.Text = "Text goes here"
        Me.lbl_stop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat17
        '
        Me.lbl_stat17.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat17.Location = New System.Drawing.Point(632, 258)
        Me.lbl_stat17.Name = "lbl_stat17"
        Me.lbl_stat17.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat17.TabIndex = 48
        Me.lbl_stat17.Text = "x Bilješka:"
        Me.lbl_stat17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_note
        '
        Me.txt_note.BackColor = System.Drawing.Color.White
        Me.txt_note.ForeColor = System.Drawing.Color.Black
        Me.txt_note.Location = New System.Drawing.Point(801, 259)
        Me.txt_note.MaxLength = 40
        Me.txt_note.Name = "txt_note"
        Me.txt_note.Size = New System.Drawing.Size(426, 30)
        Me.txt_note.TabIndex = 49
        Me.txt_note.Visible = False
        '
        'lbl_note
        '
        Me.lbl_note.AutoEllipsis = True
        Me.lbl_note.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_note.Location = New System.Drawing.Point(800, 258)
        Me.lbl_note.Name = "lbl_note"
        Me.lbl_note.Size = New System.Drawing.Size(434, 31)
        Me.lbl_note.TabIndex = 50
        Me.lbl_note.Text = "Text goes here"
        Me.lbl_note.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 342)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(1240, 26)
        Me.lab_F_options_1.TabIndex = 51
        Me.lab_F_options_1.Text = "x F9 - Spremi    ESC - Izlaz"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 368)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(1240, 26)
        Me.lab_F_options_2.TabIndex = 52
        Me.lab_F_options_2.Text = "x F10 - Kalkulator    F11 - Kalendar"
        Me.lab_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Keyboard
        '
        Me.UltraButton_Keyboard.AcceptsFocus = False
        Me.UltraButton_Keyboard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.Appearance = Appearance1
        Me.UltraButton_Keyboard.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(7, 342)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance2
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_Keyboard.TabIndex = 53
        Me.UltraButton_Keyboard.Text = "ABC"
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.Appearance = Appearance3
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.Location = New System.Drawing.Point(129, 342)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance4
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_up.TabIndex = 54
        Me.UltraButton_up.Text = "▲"
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.Appearance = Appearance5
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.Location = New System.Drawing.Point(251, 342)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance6
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_down.TabIndex = 55
        Me.UltraButton_down.Text = "▼"
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.Appearance = Appearance7
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.Location = New System.Drawing.Point(995, 342)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance8
        Me.UltraButton_OK.ShowOutline = False
        Me.UltraButton_OK.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_OK.TabIndex = 56
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.Appearance = Appearance9
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(1117, 342)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance10
        Me.UltraButton_Cancel.ShowOutline = False
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_Cancel.TabIndex = 57
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Osnovno_TVRTKE_Item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1238, 422)
        Me.Controls.Add(Me.lbl_stat1)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.lbl_stat2)
        Me.Controls.Add(Me.txt_oib)
        Me.Controls.Add(Me.lbl_oib)
        Me.Controls.Add(Me.lbl_stat3)
        Me.Controls.Add(Me.txt_sifra)
        Me.Controls.Add(Me.lbl_sifra)
        Me.Controls.Add(Me.lbl_stat4)
        Me.Controls.Add(Me.txt_mb)
        Me.Controls.Add(Me.lbl_mb)
        Me.Controls.Add(Me.lbl_stat5)
        Me.Controls.Add(Me.txt_porezni_broj)
        Me.Controls.Add(Me.lbl_porezni_broj)
        Me.Controls.Add(Me.lbl_stat6)
        Me.Controls.Add(Me.txt_iban)
        Me.Controls.Add(Me.lbl_iban)
        Me.Controls.Add(Me.lbl_stat7)
        Me.Controls.Add(Me.txt_address)
        Me.Controls.Add(Me.lbl_address)
        Me.Controls.Add(Me.lbl_stat8)
        Me.Controls.Add(Me.txt_address_nr)
        Me.Controls.Add(Me.lbl_address_nr)
        Me.Controls.Add(Me.lbl_stat9)
        Me.Controls.Add(Me.txt_postanski_broj)
        Me.Controls.Add(Me.lbl_postanski_broj)
        Me.Controls.Add(Me.lbl_stat10)
        Me.Controls.Add(Me.txt_place)
        Me.Controls.Add(Me.lbl_place)
        Me.Controls.Add(Me.lbl_stat11)
        Me.Controls.Add(Me.txt_drzava)
        Me.Controls.Add(Me.lbl_drzava)
        Me.Controls.Add(Me.lbl_stat12)
        Me.Controls.Add(Me.txt_tel)
        Me.Controls.Add(Me.lbl_tel)
        Me.Controls.Add(Me.lbl_stat13)
        Me.Controls.Add(Me.txt_email)
        Me.Controls.Add(Me.lbl_email)
        Me.Controls.Add(Me.lbl_stat14)
        Me.Controls.Add(Me.txt_kontakt)
        Me.Controls.Add(Me.lbl_kontakt)
        Me.Controls.Add(Me.lbl_stat15)
        Me.Controls.Add(Me.txt_odgoda)
        Me.Controls.Add(Me.lbl_odgoda)
        Me.Controls.Add(Me.lbl_stat16)
        Me.Controls.Add(Me.txt_stop)
        Me.Controls.Add(Me.lbl_stop)
        Me.Controls.Add(Me.lbl_stat17)
        Me.Controls.Add(Me.txt_note)
        Me.Controls.Add(Me.lbl_note)
        Me.Controls.Add(Me.lab_F_options_1)
        Me.Controls.Add(Me.lab_F_options_2)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Osnovno_TVRTKE_Item"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TVRTKA"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_stat1 As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_name As System.Windows.Forms.Label
    Friend WithEvents lbl_stat2 As System.Windows.Forms.Label
    Friend WithEvents txt_oib As System.Windows.Forms.TextBox
    Friend WithEvents lbl_oib As System.Windows.Forms.Label
    Friend WithEvents lbl_stat3 As System.Windows.Forms.Label
    Friend WithEvents txt_sifra As System.Windows.Forms.TextBox
    Friend WithEvents lbl_sifra As System.Windows.Forms.Label
    Friend WithEvents lbl_stat4 As System.Windows.Forms.Label
    Friend WithEvents txt_mb As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mb As System.Windows.Forms.Label
    Friend WithEvents lbl_stat5 As System.Windows.Forms.Label
    Friend WithEvents txt_porezni_broj As System.Windows.Forms.TextBox
    Friend WithEvents lbl_porezni_broj As System.Windows.Forms.Label
    Friend WithEvents lbl_stat6 As System.Windows.Forms.Label
    Friend WithEvents txt_iban As System.Windows.Forms.TextBox
    Friend WithEvents lbl_iban As System.Windows.Forms.Label
    Friend WithEvents lbl_stat7 As System.Windows.Forms.Label
    Friend WithEvents txt_address As System.Windows.Forms.TextBox
    Friend WithEvents lbl_address As System.Windows.Forms.Label
    Friend WithEvents lbl_stat8 As System.Windows.Forms.Label
    Friend WithEvents txt_address_nr As System.Windows.Forms.TextBox
    Friend WithEvents lbl_address_nr As System.Windows.Forms.Label
    Friend WithEvents lbl_stat9 As System.Windows.Forms.Label
    Friend WithEvents txt_postanski_broj As System.Windows.Forms.TextBox
    Friend WithEvents lbl_postanski_broj As System.Windows.Forms.Label
    Friend WithEvents lbl_stat10 As System.Windows.Forms.Label
    Friend WithEvents txt_place As System.Windows.Forms.TextBox
    Friend WithEvents lbl_place As System.Windows.Forms.Label
    Friend WithEvents lbl_stat11 As System.Windows.Forms.Label
    Friend WithEvents txt_drzava As System.Windows.Forms.TextBox
    Friend WithEvents lbl_drzava As System.Windows.Forms.Label
    Friend WithEvents lbl_stat12 As System.Windows.Forms.Label
    Friend WithEvents txt_tel As System.Windows.Forms.TextBox
    Friend WithEvents lbl_tel As System.Windows.Forms.Label
    Friend WithEvents lbl_stat13 As System.Windows.Forms.Label
    Friend WithEvents txt_email As System.Windows.Forms.TextBox
    Friend WithEvents lbl_email As System.Windows.Forms.Label
    Friend WithEvents lbl_stat14 As System.Windows.Forms.Label
    Friend WithEvents txt_kontakt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_kontakt As System.Windows.Forms.Label
    Friend WithEvents lbl_stat15 As System.Windows.Forms.Label
    Friend WithEvents txt_odgoda As System.Windows.Forms.TextBox
    Friend WithEvents lbl_odgoda As System.Windows.Forms.Label
    Friend WithEvents lbl_stat16 As System.Windows.Forms.Label
    Friend WithEvents txt_stop As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stop As System.Windows.Forms.Label
    Friend WithEvents lbl_stat17 As System.Windows.Forms.Label
    Friend WithEvents txt_note As System.Windows.Forms.TextBox
    Friend WithEvents lbl_note As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
End Class
