<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Osnovno_DJELATNICI_Item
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
        Me.txt_oznaka = New System.Windows.Forms.TextBox()
        Me.lbl_oznaka = New System.Windows.Forms.Label()
        Me.lbl_stat3 = New System.Windows.Forms.Label()
        Me.txt_oib = New System.Windows.Forms.TextBox()
        Me.lbl_oib = New System.Windows.Forms.Label()
        Me.lbl_stat4 = New System.Windows.Forms.Label()
        Me.txt_lozinka = New System.Windows.Forms.TextBox()
        Me.lbl_lozinka = New System.Windows.Forms.Label()
        Me.lbl_stat5 = New System.Windows.Forms.Label()
        Me.txt_barcode = New System.Windows.Forms.TextBox()
        Me.lbl_barcode = New System.Windows.Forms.Label()
        Me.lbl_stat6 = New System.Windows.Forms.Label()
        Me.txt_address = New System.Windows.Forms.TextBox()
        Me.lbl_address = New System.Windows.Forms.Label()
        Me.lbl_stat7 = New System.Windows.Forms.Label()
        Me.txt_place = New System.Windows.Forms.TextBox()
        Me.lbl_place = New System.Windows.Forms.Label()
        Me.lbl_stat8 = New System.Windows.Forms.Label()
        Me.txt_tel = New System.Windows.Forms.TextBox()
        Me.lbl_tel = New System.Windows.Forms.Label()
        Me.lbl_stat9 = New System.Windows.Forms.Label()
        Me.txt_mob = New System.Windows.Forms.TextBox()
        Me.lbl_mob = New System.Windows.Forms.Label()
        Me.lbl_stat10 = New System.Windows.Forms.Label()
        Me.txt_status = New System.Windows.Forms.TextBox()
        Me.lbl_status = New System.Windows.Forms.Label()
        Me.lbl_stat11 = New System.Windows.Forms.Label()
        Me.cal_work_start = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lbl_work_start = New System.Windows.Forms.Label()
        Me.lbl_stat12 = New System.Windows.Forms.Label()
        Me.cal_work_end = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lbl_work_end = New System.Windows.Forms.Label()
        Me.lbl_stat13 = New System.Windows.Forms.Label()
        Me.txt_active = New System.Windows.Forms.TextBox()
        Me.lbl_active = New System.Windows.Forms.Label()
        Me.lbl_stat14 = New System.Windows.Forms.Label()
        Me.txt_note = New System.Windows.Forms.TextBox()
        Me.lbl_note = New System.Windows.Forms.Label()
        Me.lab_F_options_1 = New System.Windows.Forms.Label()
        Me.lab_F_options_2 = New System.Windows.Forms.Label()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cal_work_start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cal_work_end, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_stat1
        '
        Me.lbl_stat1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1.Location = New System.Drawing.Point(12, 6)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat1.TabIndex = 0
        Me.lbl_stat1.Text = "x Ime i prezime:"
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_name
        '
        Me.txt_name.BackColor = System.Drawing.Color.White
        Me.txt_name.ForeColor = System.Drawing.Color.Black
        Me.txt_name.Location = New System.Drawing.Point(181, 7)
        Me.txt_name.MaxLength = 30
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
        Me.lbl_stat2.Text = "x Oznaka:"
        Me.lbl_stat2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_oznaka
        '
        Me.txt_oznaka.BackColor = System.Drawing.Color.White
        Me.txt_oznaka.ForeColor = System.Drawing.Color.Black
        Me.txt_oznaka.Location = New System.Drawing.Point(181, 43)
        Me.txt_oznaka.MaxLength = 20
        Me.txt_oznaka.Name = "txt_oznaka"
        Me.txt_oznaka.Size = New System.Drawing.Size(426, 30)
        Me.txt_oznaka.TabIndex = 4
        Me.txt_oznaka.Visible = False
        '
        'lbl_oznaka
        '
        Me.lbl_oznaka.AutoEllipsis = True
        Me.lbl_oznaka.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_oznaka.Location = New System.Drawing.Point(180, 42)
        Me.lbl_oznaka.Name = "lbl_oznaka"
        Me.lbl_oznaka.Size = New System.Drawing.Size(434, 31)
        Me.lbl_oznaka.TabIndex = 5
        Me.lbl_oznaka.Text = "Text goes here"
        Me.lbl_oznaka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat3
        '
        Me.lbl_stat3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat3.Location = New System.Drawing.Point(12, 78)
        Me.lbl_stat3.Name = "lbl_stat3"
        Me.lbl_stat3.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat3.TabIndex = 6
        Me.lbl_stat3.Text = "x OIB:"
        Me.lbl_stat3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_oib
        '
        Me.txt_oib.BackColor = System.Drawing.Color.White
        Me.txt_oib.ForeColor = System.Drawing.Color.Black
        Me.txt_oib.Location = New System.Drawing.Point(181, 79)
        Me.txt_oib.MaxLength = 20
        Me.txt_oib.Name = "txt_oib"
        Me.txt_oib.Size = New System.Drawing.Size(426, 30)
        Me.txt_oib.TabIndex = 7
        Me.txt_oib.Visible = False
        '
        'lbl_oib
        '
        Me.lbl_oib.AutoEllipsis = True
        Me.lbl_oib.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_oib.Location = New System.Drawing.Point(180, 78)
        Me.lbl_oib.Name = "lbl_oib"
        Me.lbl_oib.Size = New System.Drawing.Size(434, 31)
        Me.lbl_oib.TabIndex = 8
        Me.lbl_oib.Text = "Text goes here"
        Me.lbl_oib.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat4
        '
        Me.lbl_stat4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat4.Location = New System.Drawing.Point(12, 114)
        Me.lbl_stat4.Name = "lbl_stat4"
        Me.lbl_stat4.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat4.TabIndex = 9
        Me.lbl_stat4.Text = "x Lozinka:"
        Me.lbl_stat4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_lozinka
        '
        Me.txt_lozinka.BackColor = System.Drawing.Color.White
        Me.txt_lozinka.ForeColor = System.Drawing.Color.Black
        Me.txt_lozinka.Location = New System.Drawing.Point(181, 115)
        Me.txt_lozinka.MaxLength = 10
        Me.txt_lozinka.Name = "txt_lozinka"
        Me.txt_lozinka.Size = New System.Drawing.Size(426, 30)
        Me.txt_lozinka.TabIndex = 10
        Me.txt_lozinka.Visible = False
        '
        'lbl_lozinka
        '
        Me.lbl_lozinka.AutoEllipsis = True
        Me.lbl_lozinka.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_lozinka.Location = New System.Drawing.Point(180, 114)
        Me.lbl_lozinka.Name = "lbl_lozinka"
        Me.lbl_lozinka.Size = New System.Drawing.Size(434, 31)
        Me.lbl_lozinka.TabIndex = 11
        Me.lbl_lozinka.Text = "Text goes here"
        Me.lbl_lozinka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat5
        '
        Me.lbl_stat5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat5.Location = New System.Drawing.Point(12, 150)
        Me.lbl_stat5.Name = "lbl_stat5"
        Me.lbl_stat5.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat5.TabIndex = 12
        Me.lbl_stat5.Text = "x Kartica:"
        Me.lbl_stat5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_barcode
        '
        Me.txt_barcode.BackColor = System.Drawing.Color.White
        Me.txt_barcode.ForeColor = System.Drawing.Color.Black
        Me.txt_barcode.Location = New System.Drawing.Point(181, 151)
        Me.txt_barcode.MaxLength = 30
        Me.txt_barcode.Name = "txt_barcode"
        Me.txt_barcode.Size = New System.Drawing.Size(426, 30)
        Me.txt_barcode.TabIndex = 13
        Me.txt_barcode.Visible = False
        '
        'lbl_barcode
        '
        Me.lbl_barcode.AutoEllipsis = True
        Me.lbl_barcode.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_barcode.Location = New System.Drawing.Point(180, 150)
        Me.lbl_barcode.Name = "lbl_barcode"
        Me.lbl_barcode.Size = New System.Drawing.Size(434, 31)
        Me.lbl_barcode.TabIndex = 14
        Me.lbl_barcode.Text = "Text goes here"
        Me.lbl_barcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat6
        '
        Me.lbl_stat6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat6.Location = New System.Drawing.Point(12, 186)
        Me.lbl_stat6.Name = "lbl_stat6"
        Me.lbl_stat6.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat6.TabIndex = 15
        Me.lbl_stat6.Text = "x Adresa:"
        Me.lbl_stat6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_address
        '
        Me.txt_address.BackColor = System.Drawing.Color.White
        Me.txt_address.ForeColor = System.Drawing.Color.Black
        Me.txt_address.Location = New System.Drawing.Point(181, 187)
        Me.txt_address.MaxLength = 30
        Me.txt_address.Name = "txt_address"
        Me.txt_address.Size = New System.Drawing.Size(426, 30)
        Me.txt_address.TabIndex = 16
        Me.txt_address.Visible = False
        '
        'lbl_address
        '
        Me.lbl_address.AutoEllipsis = True
        Me.lbl_address.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_address.Location = New System.Drawing.Point(180, 186)
        Me.lbl_address.Name = "lbl_address"
        Me.lbl_address.Size = New System.Drawing.Size(434, 31)
        Me.lbl_address.TabIndex = 17
        Me.lbl_address.Text = "Text goes here"
        Me.lbl_address.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat7
        '
        Me.lbl_stat7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat7.Location = New System.Drawing.Point(12, 222)
        Me.lbl_stat7.Name = "lbl_stat7"
        Me.lbl_stat7.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat7.TabIndex = 18
        Me.lbl_stat7.Text = "x Mjesto:"
        Me.lbl_stat7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_place
        '
        Me.txt_place.BackColor = System.Drawing.Color.White
        Me.txt_place.ForeColor = System.Drawing.Color.Black
        Me.txt_place.Location = New System.Drawing.Point(181, 223)
        Me.txt_place.MaxLength = 30
        Me.txt_place.Name = "txt_place"
        Me.txt_place.Size = New System.Drawing.Size(426, 30)
        Me.txt_place.TabIndex = 19
        Me.txt_place.Visible = False
        '
        'lbl_place
        '
        Me.lbl_place.AutoEllipsis = True
        Me.lbl_place.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_place.Location = New System.Drawing.Point(180, 222)
        Me.lbl_place.Name = "lbl_place"
        Me.lbl_place.Size = New System.Drawing.Size(434, 31)
        Me.lbl_place.TabIndex = 20
        Me.lbl_place.Text = "Text goes here"
        Me.lbl_place.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat8
        '
        Me.lbl_stat8.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat8.Location = New System.Drawing.Point(12, 258)
        Me.lbl_stat8.Name = "lbl_stat8"
        Me.lbl_stat8.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat8.TabIndex = 21
        Me.lbl_stat8.Text = "x Telefon:"
        Me.lbl_stat8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_tel
        '
        Me.txt_tel.BackColor = System.Drawing.Color.White
        Me.txt_tel.ForeColor = System.Drawing.Color.Black
        Me.txt_tel.Location = New System.Drawing.Point(181, 259)
        Me.txt_tel.MaxLength = 15
        Me.txt_tel.Name = "txt_tel"
        Me.txt_tel.Size = New System.Drawing.Size(426, 30)
        Me.txt_tel.TabIndex = 22
        Me.txt_tel.Visible = False
        '
        'lbl_tel
        '
        Me.lbl_tel.AutoEllipsis = True
        Me.lbl_tel.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tel.Location = New System.Drawing.Point(180, 258)
        Me.lbl_tel.Name = "lbl_tel"
        Me.lbl_tel.Size = New System.Drawing.Size(434, 31)
        Me.lbl_tel.TabIndex = 23
        Me.lbl_tel.Text = "Text goes here"
        Me.lbl_tel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat9
        '
        Me.lbl_stat9.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat9.Location = New System.Drawing.Point(12, 294)
        Me.lbl_stat9.Name = "lbl_stat9"
        Me.lbl_stat9.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat9.TabIndex = 24
        Me.lbl_stat9.Text = "x Mobitel:"
        Me.lbl_stat9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_mob
        '
        Me.txt_mob.BackColor = System.Drawing.Color.White
        Me.txt_mob.ForeColor = System.Drawing.Color.Black
        Me.txt_mob.Location = New System.Drawing.Point(181, 295)
        Me.txt_mob.MaxLength = 15
        Me.txt_mob.Name = "txt_mob"
        Me.txt_mob.Size = New System.Drawing.Size(426, 30)
        Me.txt_mob.TabIndex = 25
        Me.txt_mob.Visible = False
        '
        'lbl_mob
        '
        Me.lbl_mob.AutoEllipsis = True
        Me.lbl_mob.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_mob.Location = New System.Drawing.Point(180, 294)
        Me.lbl_mob.Name = "lbl_mob"
        Me.lbl_mob.Size = New System.Drawing.Size(434, 31)
        Me.lbl_mob.TabIndex = 26
        Me.lbl_mob.Text = "Text goes here"
        Me.lbl_mob.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat10
        '
        Me.lbl_stat10.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat10.Location = New System.Drawing.Point(12, 330)
        Me.lbl_stat10.Name = "lbl_stat10"
        Me.lbl_stat10.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat10.TabIndex = 27
        Me.lbl_stat10.Text = "x Status:"
        Me.lbl_stat10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_status
        '
        Me.txt_status.BackColor = System.Drawing.Color.White
        Me.txt_status.ForeColor = System.Drawing.Color.Black
        Me.txt_status.Location = New System.Drawing.Point(181, 331)
        Me.txt_status.MaxLength = 1
        Me.txt_status.Name = "txt_status"
        Me.txt_status.Size = New System.Drawing.Size(426, 30)
        Me.txt_status.TabIndex = 28
        Me.txt_status.Visible = False
        '
        'lbl_status
        '
        Me.lbl_status.AutoEllipsis = True
        Me.lbl_status.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_status.Location = New System.Drawing.Point(180, 330)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(434, 31)
        Me.lbl_status.TabIndex = 29
        Me.lbl_status.Text = "Text goes here"
        Me.lbl_status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat11
        '
        Me.lbl_stat11.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat11.Location = New System.Drawing.Point(12, 366)
        Me.lbl_stat11.Name = "lbl_stat11"
        Me.lbl_stat11.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat11.TabIndex = 30
        Me.lbl_stat11.Text = "x Početak rada:"
        Me.lbl_stat11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cal_work_start
        '
        Me.cal_work_start.AllowNull = True
        Me.cal_work_start.Format = "dd.MM.yyyy"
        Me.cal_work_start.Location = New System.Drawing.Point(181, 366)
        Me.cal_work_start.Name = "cal_work_start"
        Me.cal_work_start.NonAutoSizeHeight = 30
        Me.cal_work_start.NullDateLabel = ""
        Me.cal_work_start.Size = New System.Drawing.Size(426, 30)
        Me.cal_work_start.TabIndex = 31
        Me.cal_work_start.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cal_work_start.Visible = False
        '
        'lbl_work_start
        '
        Me.lbl_work_start.AutoEllipsis = True
        Me.lbl_work_start.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_work_start.Location = New System.Drawing.Point(180, 366)
        Me.lbl_work_start.Name = "lbl_work_start"
        Me.lbl_work_start.Size = New System.Drawing.Size(434, 31)
        Me.lbl_work_start.TabIndex = 32
        Me.lbl_work_start.Text = "Text goes here"
        Me.lbl_work_start.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat12
        '
        Me.lbl_stat12.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat12.Location = New System.Drawing.Point(12, 402)
        Me.lbl_stat12.Name = "lbl_stat12"
        Me.lbl_stat12.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat12.TabIndex = 33
        Me.lbl_stat12.Text = "x Završetak rada:"
        Me.lbl_stat12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cal_work_end
        '
        Me.cal_work_end.AllowNull = True
        Me.cal_work_end.Format = "dd.MM.yyyy"
        Me.cal_work_end.Location = New System.Drawing.Point(181, 402)
        Me.cal_work_end.Name = "cal_work_end"
        Me.cal_work_end.NonAutoSizeHeight = 30
        Me.cal_work_end.NullDateLabel = ""
        Me.cal_work_end.Size = New System.Drawing.Size(426, 30)
        Me.cal_work_end.TabIndex = 34
        Me.cal_work_end.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cal_work_end.Visible = False
        '
        'lbl_work_end
        '
        Me.lbl_work_end.AutoEllipsis = True
        Me.lbl_work_end.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_work_end.Location = New System.Drawing.Point(180, 402)
        Me.lbl_work_end.Name = "lbl_work_end"
        Me.lbl_work_end.Size = New System.Drawing.Size(434, 31)
        Me.lbl_work_end.TabIndex = 35
        Me.lbl_work_end.Text = "Text goes here"
        Me.lbl_work_end.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat13
        '
        Me.lbl_stat13.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat13.Location = New System.Drawing.Point(12, 438)
        Me.lbl_stat13.Name = "lbl_stat13"
        Me.lbl_stat13.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat13.TabIndex = 36
        Me.lbl_stat13.Text = "x Aktivan (D/N):"
        Me.lbl_stat13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_active
        '
        Me.txt_active.BackColor = System.Drawing.Color.White
        Me.txt_active.ForeColor = System.Drawing.Color.Black
        Me.txt_active.Location = New System.Drawing.Point(181, 439)
        Me.txt_active.MaxLength = 1
        Me.txt_active.Name = "txt_active"
        Me.txt_active.Size = New System.Drawing.Size(426, 30)
        Me.txt_active.TabIndex = 37
        Me.txt_active.Visible = False
        '
        'lbl_active
        '
        Me.lbl_active.AutoEllipsis = True
        Me.lbl_active.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_active.Location = New System.Drawing.Point(180, 438)
        Me.lbl_active.Name = "lbl_active"
        Me.lbl_active.Size = New System.Drawing.Size(434, 31)
        Me.lbl_active.TabIndex = 38
        Me.lbl_active.Text = "Text goes here"
        Me.lbl_active.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat14
        '
        Me.lbl_stat14.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat14.Location = New System.Drawing.Point(12, 474)
        Me.lbl_stat14.Name = "lbl_stat14"
        Me.lbl_stat14.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat14.TabIndex = 39
        Me.lbl_stat14.Text = "x Bilješka:"
        Me.lbl_stat14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_note
        '
        Me.txt_note.BackColor = System.Drawing.Color.White
        Me.txt_note.ForeColor = System.Drawing.Color.Black
        Me.txt_note.Location = New System.Drawing.Point(181, 475)
        Me.txt_note.MaxLength = 40
        Me.txt_note.Name = "txt_note"
        Me.txt_note.Size = New System.Drawing.Size(426, 30)
        Me.txt_note.TabIndex = 40
        Me.txt_note.Visible = False
        '
        'lbl_note
        '
        Me.lbl_note.AutoEllipsis = True
        Me.lbl_note.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_note.Location = New System.Drawing.Point(180, 474)
        Me.lbl_note.Name = "lbl_note"
        Me.lbl_note.Size = New System.Drawing.Size(434, 31)
        Me.lbl_note.TabIndex = 41
        Me.lbl_note.Text = "Text goes here"
        Me.lbl_note.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 522)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(620, 26)
        Me.lab_F_options_1.TabIndex = 42
        Me.lab_F_options_1.Text = "x F9 - Spremi    ESC - Izlaz"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 548)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(620, 26)
        Me.lab_F_options_2.TabIndex = 43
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
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(7, 522)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance2
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_Keyboard.TabIndex = 44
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
        Me.UltraButton_up.Location = New System.Drawing.Point(129, 522)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance4
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_up.TabIndex = 45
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
        Me.UltraButton_down.Location = New System.Drawing.Point(251, 522)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance6
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_down.TabIndex = 46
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
        Me.UltraButton_OK.Location = New System.Drawing.Point(375, 522)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance8
        Me.UltraButton_OK.ShowOutline = False
        Me.UltraButton_OK.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_OK.TabIndex = 47
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.Appearance = Appearance9
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(497, 522)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance10
        Me.UltraButton_Cancel.ShowOutline = False
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_Cancel.TabIndex = 48
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Osnovno_DJELATNICI_Item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(618, 602)
        Me.Controls.Add(Me.lbl_stat1)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.lbl_stat2)
        Me.Controls.Add(Me.txt_oznaka)
        Me.Controls.Add(Me.lbl_oznaka)
        Me.Controls.Add(Me.lbl_stat3)
        Me.Controls.Add(Me.txt_oib)
        Me.Controls.Add(Me.lbl_oib)
        Me.Controls.Add(Me.lbl_stat4)
        Me.Controls.Add(Me.txt_lozinka)
        Me.Controls.Add(Me.lbl_lozinka)
        Me.Controls.Add(Me.lbl_stat5)
        Me.Controls.Add(Me.txt_barcode)
        Me.Controls.Add(Me.lbl_barcode)
        Me.Controls.Add(Me.lbl_stat6)
        Me.Controls.Add(Me.txt_address)
        Me.Controls.Add(Me.lbl_address)
        Me.Controls.Add(Me.lbl_stat7)
        Me.Controls.Add(Me.txt_place)
        Me.Controls.Add(Me.lbl_place)
        Me.Controls.Add(Me.lbl_stat8)
        Me.Controls.Add(Me.txt_tel)
        Me.Controls.Add(Me.lbl_tel)
        Me.Controls.Add(Me.lbl_stat9)
        Me.Controls.Add(Me.txt_mob)
        Me.Controls.Add(Me.lbl_mob)
        Me.Controls.Add(Me.lbl_stat10)
        Me.Controls.Add(Me.txt_status)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.lbl_stat11)
        Me.Controls.Add(Me.cal_work_start)
        Me.Controls.Add(Me.lbl_work_start)
        Me.Controls.Add(Me.lbl_stat12)
        Me.Controls.Add(Me.cal_work_end)
        Me.Controls.Add(Me.lbl_work_end)
        Me.Controls.Add(Me.lbl_stat13)
        Me.Controls.Add(Me.txt_active)
        Me.Controls.Add(Me.lbl_active)
        Me.Controls.Add(Me.lbl_stat14)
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
        Me.Name = "frm_Osnovno_DJELATNICI_Item"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DJELATNIK"
        CType(Me.cal_work_start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cal_work_end, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_stat1 As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_name As System.Windows.Forms.Label
    Friend WithEvents lbl_stat2 As System.Windows.Forms.Label
    Friend WithEvents txt_oznaka As System.Windows.Forms.TextBox
    Friend WithEvents lbl_oznaka As System.Windows.Forms.Label
    Friend WithEvents lbl_stat3 As System.Windows.Forms.Label
    Friend WithEvents txt_oib As System.Windows.Forms.TextBox
    Friend WithEvents lbl_oib As System.Windows.Forms.Label
    Friend WithEvents lbl_stat4 As System.Windows.Forms.Label
    Friend WithEvents txt_lozinka As System.Windows.Forms.TextBox
    Friend WithEvents lbl_lozinka As System.Windows.Forms.Label
    Friend WithEvents lbl_stat5 As System.Windows.Forms.Label
    Friend WithEvents txt_barcode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_barcode As System.Windows.Forms.Label
    Friend WithEvents lbl_stat6 As System.Windows.Forms.Label
    Friend WithEvents txt_address As System.Windows.Forms.TextBox
    Friend WithEvents lbl_address As System.Windows.Forms.Label
    Friend WithEvents lbl_stat7 As System.Windows.Forms.Label
    Friend WithEvents txt_place As System.Windows.Forms.TextBox
    Friend WithEvents lbl_place As System.Windows.Forms.Label
    Friend WithEvents lbl_stat8 As System.Windows.Forms.Label
    Friend WithEvents txt_tel As System.Windows.Forms.TextBox
    Friend WithEvents lbl_tel As System.Windows.Forms.Label
    Friend WithEvents lbl_stat9 As System.Windows.Forms.Label
    Friend WithEvents txt_mob As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mob As System.Windows.Forms.Label
    Friend WithEvents lbl_stat10 As System.Windows.Forms.Label
    Friend WithEvents txt_status As System.Windows.Forms.TextBox
    Friend WithEvents lbl_status As System.Windows.Forms.Label
    Friend WithEvents lbl_stat11 As System.Windows.Forms.Label
    Friend WithEvents cal_work_start As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lbl_work_start As System.Windows.Forms.Label
    Friend WithEvents lbl_stat12 As System.Windows.Forms.Label
    Friend WithEvents cal_work_end As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lbl_work_end As System.Windows.Forms.Label
    Friend WithEvents lbl_stat13 As System.Windows.Forms.Label
    Friend WithEvents txt_active As System.Windows.Forms.TextBox
    Friend WithEvents lbl_active As System.Windows.Forms.Label
    Friend WithEvents lbl_stat14 As System.Windows.Forms.Label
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
