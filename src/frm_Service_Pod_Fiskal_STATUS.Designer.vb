<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Pod_Fiskal_STATUS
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_stat_1 = New System.Windows.Forms.Label()
        Me.lbl_Fiskalizacija = New System.Windows.Forms.Label()
        Me.lbl_stat_2 = New System.Windows.Forms.Label()
        Me.lbl_Adresa = New System.Windows.Forms.Label()
        Me.lbl_stat_3 = New System.Windows.Forms.Label()
        Me.lbl_Posl_Prostor = New System.Windows.Forms.Label()
        Me.lbl_stat_4 = New System.Windows.Forms.Label()
        Me.lbl_Nap_Uredaj = New System.Windows.Forms.Label()
        Me.lbl_stat_5 = New System.Windows.Forms.Label()
        Me.lbl_Slijednost = New System.Windows.Forms.Label()
        Me.lbl_stat_6 = New System.Windows.Forms.Label()
        Me.lbl_Sustav_PDV = New System.Windows.Forms.Label()
        Me.lbl_stat_7 = New System.Windows.Forms.Label()
        Me.lbl_Certifikat = New System.Windows.Forms.Label()
        Me.lbl_stat_8 = New System.Windows.Forms.Label()
        Me.lbl_Certifikat_Istek = New System.Windows.Forms.Label()
        Me.lbl_stat_9 = New System.Windows.Forms.Label()
        Me.lbl_Nepotpisani_Racuni = New System.Windows.Forms.Label()
        Me.lbl_stat_10 = New System.Windows.Forms.Label()
        Me.lbl_Nepotpisane_Napojnice = New System.Windows.Forms.Label()
        Me.lbl_stat_11 = New System.Windows.Forms.Label()
        Me.lbl_Veza = New System.Windows.Forms.Label()
        Me.lbl_F_options = New System.Windows.Forms.Label()
        Me.UltraButton_Test_Veze = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_main.Location = New System.Drawing.Point(8, 4)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(704, 50)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x STATUS FISKALIZACIJE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.White
        Me.lbl_description.Location = New System.Drawing.Point(8, 56)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(704, 44)
        Me.lbl_description.TabIndex = 0
        Me.lbl_description.Text = "x opis"
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'lbl_stat_1
        '
        Me.lbl_stat_1.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_1.Location = New System.Drawing.Point(8, 106)
        Me.lbl_stat_1.Name = "lbl_stat_1"
        Me.lbl_stat_1.Size = New System.Drawing.Size(240, 31)
        Me.lbl_stat_1.TabIndex = 1
        Me.lbl_stat_1.Text = "x stat:"
        Me.lbl_stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Fiskalizacija
        '
        Me.lbl_Fiskalizacija.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Fiskalizacija.ForeColor = System.Drawing.Color.White
        Me.lbl_Fiskalizacija.Location = New System.Drawing.Point(250, 106)
        Me.lbl_Fiskalizacija.Name = "lbl_Fiskalizacija"
        Me.lbl_Fiskalizacija.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Fiskalizacija.TabIndex = 2
        Me.lbl_Fiskalizacija.Text = "x -"
        Me.lbl_Fiskalizacija.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_2
        '
        Me.lbl_stat_2.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_2.Location = New System.Drawing.Point(8, 140)
        Me.lbl_stat_2.Name = "lbl_stat_2"
        Me.lbl_stat_2.Size = New System.Drawing.Size(240, 31)
        Me.lbl_stat_2.TabIndex = 3
        Me.lbl_stat_2.Text = "x stat:"
        Me.lbl_stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Adresa
        '
        Me.lbl_Adresa.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Adresa.ForeColor = System.Drawing.Color.White
        Me.lbl_Adresa.Location = New System.Drawing.Point(250, 140)
        Me.lbl_Adresa.Name = "lbl_Adresa"
        Me.lbl_Adresa.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Adresa.TabIndex = 4
        Me.lbl_Adresa.Text = "x -"
        Me.lbl_Adresa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_3
        '
        Me.lbl_stat_3.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_3.Location = New System.Drawing.Point(8, 174)
        Me.lbl_stat_3.Name = "lbl_stat_3"
        Me.lbl_stat_3.Size = New System.Drawing.Size(240, 31)
        Me.lbl_stat_3.TabIndex = 5
        Me.lbl_stat_3.Text = "x stat:"
        Me.lbl_stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Posl_Prostor
        '
        Me.lbl_Posl_Prostor.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Posl_Prostor.ForeColor = System.Drawing.Color.White
        Me.lbl_Posl_Prostor.Location = New System.Drawing.Point(250, 174)
        Me.lbl_Posl_Prostor.Name = "lbl_Posl_Prostor"
        Me.lbl_Posl_Prostor.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Posl_Prostor.TabIndex = 6
        Me.lbl_Posl_Prostor.Text = "x -"
        Me.lbl_Posl_Prostor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_4
        '
        Me.lbl_stat_4.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_4.Location = New System.Drawing.Point(8, 208)
        Me.lbl_stat_4.Name = "lbl_stat_4"
        Me.lbl_stat_4.Size = New System.Drawing.Size(240, 31)
        Me.lbl_stat_4.TabIndex = 7
        Me.lbl_stat_4.Text = "x stat:"
        Me.lbl_stat_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Nap_Uredaj
        '
        Me.lbl_Nap_Uredaj.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Nap_Uredaj.ForeColor = System.Drawing.Color.White
        Me.lbl_Nap_Uredaj.Location = New System.Drawing.Point(250, 208)
        Me.lbl_Nap_Uredaj.Name = "lbl_Nap_Uredaj"
        Me.lbl_Nap_Uredaj.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Nap_Uredaj.TabIndex = 8
        Me.lbl_Nap_Uredaj.Text = "x -"
        Me.lbl_Nap_Uredaj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_5
        '
        Me.lbl_stat_5.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_5.Location = New System.Drawing.Point(8, 242)
        Me.lbl_stat_5.Name = "lbl_stat_5"
        Me.lbl_stat_5.Size = New System.Drawing.Size(240, 31)
        Me.lbl_stat_5.TabIndex = 9
        Me.lbl_stat_5.Text = "x stat:"
        Me.lbl_stat_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Slijednost
        '
        Me.lbl_Slijednost.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Slijednost.ForeColor = System.Drawing.Color.White
        Me.lbl_Slijednost.Location = New System.Drawing.Point(250, 242)
        Me.lbl_Slijednost.Name = "lbl_Slijednost"
        Me.lbl_Slijednost.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Slijednost.TabIndex = 10
        Me.lbl_Slijednost.Text = "x -"
        Me.lbl_Slijednost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_6
        '
        Me.lbl_stat_6.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_6.Location = New System.Drawing.Point(8, 276)
        Me.lbl_stat_6.Name = "lbl_stat_6"
        Me.lbl_stat_6.Size = New System.Drawing.Size(240, 31)
        Me.lbl_stat_6.TabIndex = 11
        Me.lbl_stat_6.Text = "x stat:"
        Me.lbl_stat_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Sustav_PDV
        '
        Me.lbl_Sustav_PDV.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Sustav_PDV.ForeColor = System.Drawing.Color.White
        Me.lbl_Sustav_PDV.Location = New System.Drawing.Point(250, 276)
        Me.lbl_Sustav_PDV.Name = "lbl_Sustav_PDV"
        Me.lbl_Sustav_PDV.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Sustav_PDV.TabIndex = 12
        Me.lbl_Sustav_PDV.Text = "x -"
        Me.lbl_Sustav_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_7
        '
        Me.lbl_stat_7.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_7.Location = New System.Drawing.Point(8, 310)
        Me.lbl_stat_7.Name = "lbl_stat_7"
        Me.lbl_stat_7.Size = New System.Drawing.Size(240, 31)
        Me.lbl_stat_7.TabIndex = 13
        Me.lbl_stat_7.Text = "x stat:"
        Me.lbl_stat_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Certifikat
        '
        Me.lbl_Certifikat.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Certifikat.ForeColor = System.Drawing.Color.White
        Me.lbl_Certifikat.Location = New System.Drawing.Point(250, 310)
        Me.lbl_Certifikat.Name = "lbl_Certifikat"
        Me.lbl_Certifikat.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Certifikat.TabIndex = 14
        Me.lbl_Certifikat.Text = "x -"
        Me.lbl_Certifikat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_8
        '
        Me.lbl_stat_8.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_8.Location = New System.Drawing.Point(8, 344)
        Me.lbl_stat_8.Name = "lbl_stat_8"
        Me.lbl_stat_8.Size = New System.Drawing.Size(240, 31)
        Me.lbl_stat_8.TabIndex = 15
        Me.lbl_stat_8.Text = "x stat:"
        Me.lbl_stat_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Certifikat_Istek
        '
        Me.lbl_Certifikat_Istek.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Certifikat_Istek.ForeColor = System.Drawing.Color.White
        Me.lbl_Certifikat_Istek.Location = New System.Drawing.Point(250, 344)
        Me.lbl_Certifikat_Istek.Name = "lbl_Certifikat_Istek"
        Me.lbl_Certifikat_Istek.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Certifikat_Istek.TabIndex = 16
        Me.lbl_Certifikat_Istek.Text = "x -"
        Me.lbl_Certifikat_Istek.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_9
        '
        Me.lbl_stat_9.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_9.Location = New System.Drawing.Point(8, 378)
        Me.lbl_stat_9.Name = "lbl_stat_9"
        Me.lbl_stat_9.Size = New System.Drawing.Size(240, 31)
        Me.lbl_stat_9.TabIndex = 17
        Me.lbl_stat_9.Text = "x stat:"
        Me.lbl_stat_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Nepotpisani_Racuni
        '
        Me.lbl_Nepotpisani_Racuni.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Nepotpisani_Racuni.ForeColor = System.Drawing.Color.White
        Me.lbl_Nepotpisani_Racuni.Location = New System.Drawing.Point(250, 378)
        Me.lbl_Nepotpisani_Racuni.Name = "lbl_Nepotpisani_Racuni"
        Me.lbl_Nepotpisani_Racuni.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Nepotpisani_Racuni.TabIndex = 18
        Me.lbl_Nepotpisani_Racuni.Text = "x -"
        Me.lbl_Nepotpisani_Racuni.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_10
        '
        Me.lbl_stat_10.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_10.Location = New System.Drawing.Point(8, 412)
        Me.lbl_stat_10.Name = "lbl_stat_10"
        Me.lbl_stat_10.Size = New System.Drawing.Size(240, 31)
        Me.lbl_stat_10.TabIndex = 19
        Me.lbl_stat_10.Text = "x stat:"
        Me.lbl_stat_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Nepotpisane_Napojnice
        '
        Me.lbl_Nepotpisane_Napojnice.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Nepotpisane_Napojnice.ForeColor = System.Drawing.Color.White
        Me.lbl_Nepotpisane_Napojnice.Location = New System.Drawing.Point(250, 412)
        Me.lbl_Nepotpisane_Napojnice.Name = "lbl_Nepotpisane_Napojnice"
        Me.lbl_Nepotpisane_Napojnice.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Nepotpisane_Napojnice.TabIndex = 20
        Me.lbl_Nepotpisane_Napojnice.Text = "x -"
        Me.lbl_Nepotpisane_Napojnice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_11
        '
        Me.lbl_stat_11.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_11.Location = New System.Drawing.Point(8, 446)
        Me.lbl_stat_11.Name = "lbl_stat_11"
        Me.lbl_stat_11.Size = New System.Drawing.Size(240, 31)
        Me.lbl_stat_11.TabIndex = 21
        Me.lbl_stat_11.Text = "x stat:"
        Me.lbl_stat_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Veza
        '
        Me.lbl_Veza.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Veza.ForeColor = System.Drawing.Color.White
        Me.lbl_Veza.Location = New System.Drawing.Point(250, 446)
        Me.lbl_Veza.Name = "lbl_Veza"
        Me.lbl_Veza.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Veza.TabIndex = 22
        Me.lbl_Veza.Text = "x -"
        Me.lbl_Veza.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_F_options
        '
        Me.lbl_F_options.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_F_options.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_F_options.Location = New System.Drawing.Point(8, 572)
        Me.lbl_F_options.Name = "lbl_F_options"
        Me.lbl_F_options.Size = New System.Drawing.Size(704, 30)
        Me.lbl_F_options.TabIndex = 90
        Me.lbl_F_options.Text = "x F5 - Test veze    ESC - Izlaz"
        Me.lbl_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Test_Veze
        '
        Me.UltraButton_Test_Veze.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Me.UltraButton_Test_Veze.Appearance = Appearance1
        Me.UltraButton_Test_Veze.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Test_Veze.Location = New System.Drawing.Point(8, 490)
        Me.UltraButton_Test_Veze.Name = "UltraButton_Test_Veze"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Test_Veze.PressedAppearance = Appearance2
        Me.UltraButton_Test_Veze.ShowOutline = False
        Me.UltraButton_Test_Veze.Size = New System.Drawing.Size(347, 72)
        Me.UltraButton_Test_Veze.TabIndex = 100
        Me.UltraButton_Test_Veze.Text = "x Test veze"
        Me.UltraButton_Test_Veze.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Me.UltraButton_Cancel.Appearance = Appearance3
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(365, 490)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance4
        Me.UltraButton_Cancel.ShowOutline = False
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(347, 72)
        Me.UltraButton_Cancel.TabIndex = 101
        Me.UltraButton_Cancel.Text = "x Izlaz"
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Service_Pod_Fiskal_STATUS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(720, 608)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_Test_Veze)
        Me.Controls.Add(Me.lbl_F_options)
        Me.Controls.Add(Me.lbl_Veza)
        Me.Controls.Add(Me.lbl_stat_11)
        Me.Controls.Add(Me.lbl_Nepotpisane_Napojnice)
        Me.Controls.Add(Me.lbl_stat_10)
        Me.Controls.Add(Me.lbl_Nepotpisani_Racuni)
        Me.Controls.Add(Me.lbl_stat_9)
        Me.Controls.Add(Me.lbl_Certifikat_Istek)
        Me.Controls.Add(Me.lbl_stat_8)
        Me.Controls.Add(Me.lbl_Certifikat)
        Me.Controls.Add(Me.lbl_stat_7)
        Me.Controls.Add(Me.lbl_Sustav_PDV)
        Me.Controls.Add(Me.lbl_stat_6)
        Me.Controls.Add(Me.lbl_Slijednost)
        Me.Controls.Add(Me.lbl_stat_5)
        Me.Controls.Add(Me.lbl_Nap_Uredaj)
        Me.Controls.Add(Me.lbl_stat_4)
        Me.Controls.Add(Me.lbl_Posl_Prostor)
        Me.Controls.Add(Me.lbl_stat_3)
        Me.Controls.Add(Me.lbl_Adresa)
        Me.Controls.Add(Me.lbl_stat_2)
        Me.Controls.Add(Me.lbl_Fiskalizacija)
        Me.Controls.Add(Me.lbl_stat_1)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_main)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Service_Pod_Fiskal_STATUS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_Pod_Fiskal_STATUS"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Fiskalizacija As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Adresa As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Posl_Prostor As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nap_Uredaj As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Slijednost As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Sustav_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Certifikat As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_Certifikat_Istek As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nepotpisani_Racuni As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_10 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nepotpisane_Napojnice As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_11 As System.Windows.Forms.Label
    Friend WithEvents lbl_Veza As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Test_Veze As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
End Class
