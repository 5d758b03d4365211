<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Izvj_Fin_OSNOVNO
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
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_period = New System.Windows.Forms.Label()
        Me.UltraChart_Main = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.rtxt = New System.Windows.Forms.RichTextBox()
        Me.lbl_stat_1 = New System.Windows.Forms.Label()
        Me.lbl_uk_broj_racuna = New System.Windows.Forms.Label()
        Me.lbl_stat_2 = New System.Windows.Forms.Label()
        Me.lbl_pocetni_racun = New System.Windows.Forms.Label()
        Me.lbl_stat_3 = New System.Windows.Forms.Label()
        Me.lbl_zavrsni_racun = New System.Windows.Forms.Label()
        Me.lbl_stat_4 = New System.Windows.Forms.Label()
        Me.lbl_dnevni_polog = New System.Windows.Forms.Label()
        Me.lbl_stat_5 = New System.Windows.Forms.Label()
        Me.lbl_stanje_gotovine = New System.Windows.Forms.Label()
        Me.lbl_stat_6 = New System.Windows.Forms.Label()
        Me.lbl_osnovica = New System.Windows.Forms.Label()
        Me.lbl_stat_7 = New System.Windows.Forms.Label()
        Me.lbl_pdv = New System.Windows.Forms.Label()
        Me.lbl_stat_8 = New System.Windows.Forms.Label()
        Me.lbl_pov_nak = New System.Windows.Forms.Label()
        Me.lbl_stat_9 = New System.Windows.Forms.Label()
        Me.lbl_ukupno = New System.Windows.Forms.Label()
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel()
        Me.btn_graf_type = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Tisak = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options = New System.Windows.Forms.Label()
        CType(Me.UltraChart_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_main.Location = New System.Drawing.Point(2, 2)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(994, 40)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x DNEVNO FINANCIJSKO IZVJESCE"
        '
        'lbl_period
        '
        Me.lbl_period.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_period.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_period.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_period.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_period.Location = New System.Drawing.Point(2, 43)
        Me.lbl_period.Name = "lbl_period"
        Me.lbl_period.Size = New System.Drawing.Size(994, 28)
        Me.lbl_period.TabIndex = 1
        Me.lbl_period.Text = "x ZA PERIOD OD 01.01.2024 DO 31.01.2024"
        '
        'UltraChart_Main
        '
        Me.UltraChart_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraChart_Main.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.UltraChart_Main.BackColor = System.Drawing.Color.Black
        Me.UltraChart_Main.Border.Thickness = 0
        Me.UltraChart_Main.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.UltraChart_Main.Location = New System.Drawing.Point(2, 75)
        Me.UltraChart_Main.Name = "UltraChart_Main"
        Me.UltraChart_Main.Size = New System.Drawing.Size(420, 556)
        Me.UltraChart_Main.TabIndex = 2
        '
        'rtxt
        '
        Me.rtxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtxt.BackColor = System.Drawing.Color.Black
        Me.rtxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxt.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rtxt.ForeColor = System.Drawing.Color.PowderBlue
        Me.rtxt.ReadOnly = True
        Me.rtxt.Location = New System.Drawing.Point(428, 77)
        Me.rtxt.Name = "rtxt"
        Me.rtxt.Size = New System.Drawing.Size(330, 556)
        Me.rtxt.TabIndex = 3
        Me.rtxt.Text = ""
        '
        'lbl_stat_1
        '
        Me.lbl_stat_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stat_1.Location = New System.Drawing.Point(764, 77)
        Me.lbl_stat_1.Name = "lbl_stat_1"
        Me.lbl_stat_1.Size = New System.Drawing.Size(232, 20)
        Me.lbl_stat_1.TabIndex = 4
        Me.lbl_stat_1.Text = "x Ukupan broj racuna:"
        '
        'lbl_uk_broj_racuna
        '
        Me.lbl_uk_broj_racuna.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_uk_broj_racuna.AutoEllipsis = True
        Me.lbl_uk_broj_racuna.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_broj_racuna.ForeColor = System.Drawing.Color.White
        Me.lbl_uk_broj_racuna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_uk_broj_racuna.Location = New System.Drawing.Point(764, 97)
        Me.lbl_uk_broj_racuna.Name = "lbl_uk_broj_racuna"
        Me.lbl_uk_broj_racuna.Size = New System.Drawing.Size(232, 30)
        Me.lbl_uk_broj_racuna.TabIndex = 5
        Me.lbl_uk_broj_racuna.Text = "x 0,00"
        '
        'lbl_stat_2
        '
        Me.lbl_stat_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stat_2.Location = New System.Drawing.Point(764, 129)
        Me.lbl_stat_2.Name = "lbl_stat_2"
        Me.lbl_stat_2.Size = New System.Drawing.Size(232, 20)
        Me.lbl_stat_2.TabIndex = 6
        Me.lbl_stat_2.Text = "x Pocetni racun:"
        '
        'lbl_pocetni_racun
        '
        Me.lbl_pocetni_racun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_pocetni_racun.AutoEllipsis = True
        Me.lbl_pocetni_racun.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_pocetni_racun.ForeColor = System.Drawing.Color.White
        Me.lbl_pocetni_racun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_pocetni_racun.Location = New System.Drawing.Point(764, 149)
        Me.lbl_pocetni_racun.Name = "lbl_pocetni_racun"
        Me.lbl_pocetni_racun.Size = New System.Drawing.Size(232, 30)
        Me.lbl_pocetni_racun.TabIndex = 7
        Me.lbl_pocetni_racun.Text = "x 0,00"
        '
        'lbl_stat_3
        '
        Me.lbl_stat_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stat_3.Location = New System.Drawing.Point(764, 181)
        Me.lbl_stat_3.Name = "lbl_stat_3"
        Me.lbl_stat_3.Size = New System.Drawing.Size(232, 20)
        Me.lbl_stat_3.TabIndex = 8
        Me.lbl_stat_3.Text = "x Zavrsni racun:"
        '
        'lbl_zavrsni_racun
        '
        Me.lbl_zavrsni_racun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_zavrsni_racun.AutoEllipsis = True
        Me.lbl_zavrsni_racun.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zavrsni_racun.ForeColor = System.Drawing.Color.White
        Me.lbl_zavrsni_racun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_zavrsni_racun.Location = New System.Drawing.Point(764, 201)
        Me.lbl_zavrsni_racun.Name = "lbl_zavrsni_racun"
        Me.lbl_zavrsni_racun.Size = New System.Drawing.Size(232, 30)
        Me.lbl_zavrsni_racun.TabIndex = 9
        Me.lbl_zavrsni_racun.Text = "x 0,00"
        '
        'lbl_stat_4
        '
        Me.lbl_stat_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stat_4.Location = New System.Drawing.Point(764, 233)
        Me.lbl_stat_4.Name = "lbl_stat_4"
        Me.lbl_stat_4.Size = New System.Drawing.Size(232, 20)
        Me.lbl_stat_4.TabIndex = 10
        Me.lbl_stat_4.Text = "x Dnevni polog:"
        '
        'lbl_dnevni_polog
        '
        Me.lbl_dnevni_polog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_dnevni_polog.AutoEllipsis = True
        Me.lbl_dnevni_polog.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_dnevni_polog.ForeColor = System.Drawing.Color.White
        Me.lbl_dnevni_polog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_dnevni_polog.Location = New System.Drawing.Point(764, 253)
        Me.lbl_dnevni_polog.Name = "lbl_dnevni_polog"
        Me.lbl_dnevni_polog.Size = New System.Drawing.Size(232, 30)
        Me.lbl_dnevni_polog.TabIndex = 11
        Me.lbl_dnevni_polog.Text = "x 0,00"
        '
        'lbl_stat_5
        '
        Me.lbl_stat_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stat_5.Location = New System.Drawing.Point(764, 285)
        Me.lbl_stat_5.Name = "lbl_stat_5"
        Me.lbl_stat_5.Size = New System.Drawing.Size(232, 20)
        Me.lbl_stat_5.TabIndex = 12
        Me.lbl_stat_5.Text = "x Stanje gotovine:"
        '
        'lbl_stanje_gotovine
        '
        Me.lbl_stanje_gotovine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stanje_gotovine.AutoEllipsis = True
        Me.lbl_stanje_gotovine.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stanje_gotovine.ForeColor = System.Drawing.Color.White
        Me.lbl_stanje_gotovine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stanje_gotovine.Location = New System.Drawing.Point(764, 305)
        Me.lbl_stanje_gotovine.Name = "lbl_stanje_gotovine"
        Me.lbl_stanje_gotovine.Size = New System.Drawing.Size(232, 30)
        Me.lbl_stanje_gotovine.TabIndex = 13
        Me.lbl_stanje_gotovine.Text = "x 0,00"
        '
        'lbl_stat_6
        '
        Me.lbl_stat_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stat_6.Location = New System.Drawing.Point(764, 337)
        Me.lbl_stat_6.Name = "lbl_stat_6"
        Me.lbl_stat_6.Size = New System.Drawing.Size(232, 20)
        Me.lbl_stat_6.TabIndex = 14
        Me.lbl_stat_6.Text = "x Osnovica:"
        '
        'lbl_osnovica
        '
        Me.lbl_osnovica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_osnovica.AutoEllipsis = True
        Me.lbl_osnovica.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_osnovica.ForeColor = System.Drawing.Color.White
        Me.lbl_osnovica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_osnovica.Location = New System.Drawing.Point(764, 357)
        Me.lbl_osnovica.Name = "lbl_osnovica"
        Me.lbl_osnovica.Size = New System.Drawing.Size(232, 30)
        Me.lbl_osnovica.TabIndex = 15
        Me.lbl_osnovica.Text = "x 0,00"
        '
        'lbl_stat_7
        '
        Me.lbl_stat_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stat_7.Location = New System.Drawing.Point(764, 389)
        Me.lbl_stat_7.Name = "lbl_stat_7"
        Me.lbl_stat_7.Size = New System.Drawing.Size(232, 20)
        Me.lbl_stat_7.TabIndex = 16
        Me.lbl_stat_7.Text = "x PDV:"
        '
        'lbl_pdv
        '
        Me.lbl_pdv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_pdv.AutoEllipsis = True
        Me.lbl_pdv.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_pdv.ForeColor = System.Drawing.Color.White
        Me.lbl_pdv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_pdv.Location = New System.Drawing.Point(764, 409)
        Me.lbl_pdv.Name = "lbl_pdv"
        Me.lbl_pdv.Size = New System.Drawing.Size(232, 30)
        Me.lbl_pdv.TabIndex = 17
        Me.lbl_pdv.Text = "x 0,00"
        '
        'lbl_stat_8
        '
        Me.lbl_stat_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_8.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stat_8.Location = New System.Drawing.Point(764, 441)
        Me.lbl_stat_8.Name = "lbl_stat_8"
        Me.lbl_stat_8.Size = New System.Drawing.Size(232, 20)
        Me.lbl_stat_8.TabIndex = 18
        Me.lbl_stat_8.Text = "x Povratna naknada:"
        '
        'lbl_pov_nak
        '
        Me.lbl_pov_nak.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_pov_nak.AutoEllipsis = True
        Me.lbl_pov_nak.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_pov_nak.ForeColor = System.Drawing.Color.White
        Me.lbl_pov_nak.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_pov_nak.Location = New System.Drawing.Point(764, 461)
        Me.lbl_pov_nak.Name = "lbl_pov_nak"
        Me.lbl_pov_nak.Size = New System.Drawing.Size(232, 30)
        Me.lbl_pov_nak.TabIndex = 19
        Me.lbl_pov_nak.Text = "x 0,00"
        '
        'lbl_stat_9
        '
        Me.lbl_stat_9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_9.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stat_9.Location = New System.Drawing.Point(764, 493)
        Me.lbl_stat_9.Name = "lbl_stat_9"
        Me.lbl_stat_9.Size = New System.Drawing.Size(232, 20)
        Me.lbl_stat_9.TabIndex = 20
        Me.lbl_stat_9.Text = "x Ukupno:"
        '
        'lbl_ukupno
        '
        Me.lbl_ukupno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ukupno.AutoEllipsis = True
        Me.lbl_ukupno.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_ukupno.ForeColor = System.Drawing.Color.White
        Me.lbl_ukupno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_ukupno.Location = New System.Drawing.Point(764, 513)
        Me.lbl_ukupno.Name = "lbl_ukupno"
        Me.lbl_ukupno.Size = New System.Drawing.Size(232, 30)
        Me.lbl_ukupno.TabIndex = 21
        Me.lbl_ukupno.Text = "x 0,00"
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.btn_graf_type)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_down)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_up)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Tisak)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(9, 638)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(982, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 22
        '
        'btn_graf_type
        '
        Me.btn_graf_type.AcceptsFocus = False
        Me.btn_graf_type.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btn_graf_type.Location = New System.Drawing.Point(0, 3)
        Me.btn_graf_type.Name = "btn_graf_type"
        Me.btn_graf_type.Size = New System.Drawing.Size(193, 72)
        Me.btn_graf_type.TabIndex = 23
        Me.btn_graf_type.Text = "x Tip grafa"
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton_down.Location = New System.Drawing.Point(197, 3)
        Me.UltraButton_down.Name = "UltraButton_down"
        Me.UltraButton_down.Size = New System.Drawing.Size(193, 72)
        Me.UltraButton_down.TabIndex = 24
        Me.UltraButton_down.Text = "Dolje"
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton_up.Location = New System.Drawing.Point(394, 3)
        Me.UltraButton_up.Name = "UltraButton_up"
        Me.UltraButton_up.Size = New System.Drawing.Size(193, 72)
        Me.UltraButton_up.TabIndex = 25
        Me.UltraButton_up.Text = "Gore"
        '
        'UltraButton_Tisak
        '
        Me.UltraButton_Tisak.AcceptsFocus = False
        Me.UltraButton_Tisak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton_Tisak.Location = New System.Drawing.Point(591, 3)
        Me.UltraButton_Tisak.Name = "UltraButton_Tisak"
        Me.UltraButton_Tisak.Size = New System.Drawing.Size(193, 72)
        Me.UltraButton_Tisak.TabIndex = 26
        Me.UltraButton_Tisak.Text = "x Tisak"
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(788, 3)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(193, 72)
        Me.UltraButton_Cancel.TabIndex = 27
        Me.UltraButton_Cancel.Text = "Izlaz"
        '
        'lab_F_options
        '
        Me.lab_F_options.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_F_options.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lab_F_options.Location = New System.Drawing.Point(0, 694)
        Me.lab_F_options.Name = "lab_F_options"
        Me.lab_F_options.Size = New System.Drawing.Size(1000, 26)
        Me.lab_F_options.TabIndex = 28
        Me.lab_F_options.Text = "x F7 - Tisak    ESC - Izlaz"
        '
        'frm_Izvj_Fin_OSNOVNO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_period)
        Me.Controls.Add(Me.UltraChart_Main)
        Me.Controls.Add(Me.rtxt)
        Me.Controls.Add(Me.lbl_stat_1)
        Me.Controls.Add(Me.lbl_uk_broj_racuna)
        Me.Controls.Add(Me.lbl_stat_2)
        Me.Controls.Add(Me.lbl_pocetni_racun)
        Me.Controls.Add(Me.lbl_stat_3)
        Me.Controls.Add(Me.lbl_zavrsni_racun)
        Me.Controls.Add(Me.lbl_stat_4)
        Me.Controls.Add(Me.lbl_dnevni_polog)
        Me.Controls.Add(Me.lbl_stat_5)
        Me.Controls.Add(Me.lbl_stanje_gotovine)
        Me.Controls.Add(Me.lbl_stat_6)
        Me.Controls.Add(Me.lbl_osnovica)
        Me.Controls.Add(Me.lbl_stat_7)
        Me.Controls.Add(Me.lbl_pdv)
        Me.Controls.Add(Me.lbl_stat_8)
        Me.Controls.Add(Me.lbl_pov_nak)
        Me.Controls.Add(Me.lbl_stat_9)
        Me.Controls.Add(Me.lbl_ukupno)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.lab_F_options)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Izvj_Fin_OSNOVNO"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Izvj_Fin_OSNOVNO"
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        CType(Me.UltraChart_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_period As System.Windows.Forms.Label
    Friend WithEvents UltraChart_Main As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents rtxt As System.Windows.Forms.RichTextBox
    Friend WithEvents lbl_stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_uk_broj_racuna As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_pocetni_racun As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_zavrsni_racun As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_dnevni_polog As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_stanje_gotovine As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_osnovica As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_pdv As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_pov_nak As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_ukupno As System.Windows.Forms.Label
    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
    Friend WithEvents btn_graf_type As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Tisak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
End Class
