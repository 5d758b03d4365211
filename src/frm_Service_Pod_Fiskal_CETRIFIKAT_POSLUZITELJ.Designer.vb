<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Pod_Fiskal_CETRIFIKAT_POSLUZITELJ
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
        Me.lbl_status = New System.Windows.Forms.Label()
        Me.lbl_stat_2 = New System.Windows.Forms.Label()
        Me.lbl_Izdavatelj = New System.Windows.Forms.Label()
        Me.lbl_stat_3 = New System.Windows.Forms.Label()
        Me.lbl_Datum_izdavanja = New System.Windows.Forms.Label()
        Me.lbl_stat_4 = New System.Windows.Forms.Label()
        Me.lbl_Datum_isteka = New System.Windows.Forms.Label()
        Me.lbl_stat_5 = New System.Windows.Forms.Label()
        Me.lbl_Serijski_broj = New System.Windows.Forms.Label()
        Me.lbl_stat_6 = New System.Windows.Forms.Label()
        Me.lbl_Subjekt = New System.Windows.Forms.Label()
        Me.lbl_stat_7 = New System.Windows.Forms.Label()
        Me.lbl_Otisak = New System.Windows.Forms.Label()
        Me.lbl_stat_8 = New System.Windows.Forms.Label()
        Me.lbl_Datoteka = New System.Windows.Forms.Label()
        Me.lbl_F_options = New System.Windows.Forms.Label()
        Me.UltraButton_Instalacija = New Infragistics.Win.Misc.UltraButton()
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
        Me.lbl_main.Text = "x CERTIFIKAT POSLUŽITELJA"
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
        'lbl_status
        '
        Me.lbl_status.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_status.ForeColor = System.Drawing.Color.White
        Me.lbl_status.Location = New System.Drawing.Point(250, 106)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(462, 31)
        Me.lbl_status.TabIndex = 2
        Me.lbl_status.Text = "x -"
        Me.lbl_status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'lbl_Izdavatelj
        '
        Me.lbl_Izdavatelj.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Izdavatelj.ForeColor = System.Drawing.Color.White
        Me.lbl_Izdavatelj.Location = New System.Drawing.Point(250, 140)
        Me.lbl_Izdavatelj.Name = "lbl_Izdavatelj"
        Me.lbl_Izdavatelj.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Izdavatelj.TabIndex = 4
        Me.lbl_Izdavatelj.Text = "x -"
        Me.lbl_Izdavatelj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'lbl_Datum_izdavanja
        '
        Me.lbl_Datum_izdavanja.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Datum_izdavanja.ForeColor = System.Drawing.Color.White
        Me.lbl_Datum_izdavanja.Location = New System.Drawing.Point(250, 174)
        Me.lbl_Datum_izdavanja.Name = "lbl_Datum_izdavanja"
        Me.lbl_Datum_izdavanja.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Datum_izdavanja.TabIndex = 6
        Me.lbl_Datum_izdavanja.Text = "x -"
        Me.lbl_Datum_izdavanja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'lbl_Datum_isteka
        '
        Me.lbl_Datum_isteka.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Datum_isteka.ForeColor = System.Drawing.Color.White
        Me.lbl_Datum_isteka.Location = New System.Drawing.Point(250, 208)
        Me.lbl_Datum_isteka.Name = "lbl_Datum_isteka"
        Me.lbl_Datum_isteka.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Datum_isteka.TabIndex = 8
        Me.lbl_Datum_isteka.Text = "x -"
        Me.lbl_Datum_isteka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'lbl_Serijski_broj
        '
        Me.lbl_Serijski_broj.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Serijski_broj.ForeColor = System.Drawing.Color.White
        Me.lbl_Serijski_broj.Location = New System.Drawing.Point(250, 242)
        Me.lbl_Serijski_broj.Name = "lbl_Serijski_broj"
        Me.lbl_Serijski_broj.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Serijski_broj.TabIndex = 10
        Me.lbl_Serijski_broj.Text = "x -"
        Me.lbl_Serijski_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'lbl_Subjekt
        '
        Me.lbl_Subjekt.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Subjekt.ForeColor = System.Drawing.Color.White
        Me.lbl_Subjekt.Location = New System.Drawing.Point(250, 276)
        Me.lbl_Subjekt.Name = "lbl_Subjekt"
        Me.lbl_Subjekt.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Subjekt.TabIndex = 12
        Me.lbl_Subjekt.Text = "x -"
        Me.lbl_Subjekt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'lbl_Otisak
        '
        Me.lbl_Otisak.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Otisak.ForeColor = System.Drawing.Color.White
        Me.lbl_Otisak.Location = New System.Drawing.Point(250, 310)
        Me.lbl_Otisak.Name = "lbl_Otisak"
        Me.lbl_Otisak.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Otisak.TabIndex = 14
        Me.lbl_Otisak.Text = "x -"
        Me.lbl_Otisak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'lbl_Datoteka
        '
        Me.lbl_Datoteka.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Datoteka.ForeColor = System.Drawing.Color.White
        Me.lbl_Datoteka.Location = New System.Drawing.Point(250, 344)
        Me.lbl_Datoteka.Name = "lbl_Datoteka"
        Me.lbl_Datoteka.Size = New System.Drawing.Size(462, 31)
        Me.lbl_Datoteka.TabIndex = 16
        Me.lbl_Datoteka.Text = "x -"
        Me.lbl_Datoteka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_F_options
        '
        Me.lbl_F_options.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_F_options.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_F_options.Location = New System.Drawing.Point(8, 470)
        Me.lbl_F_options.Name = "lbl_F_options"
        Me.lbl_F_options.Size = New System.Drawing.Size(704, 30)
        Me.lbl_F_options.TabIndex = 90
        Me.lbl_F_options.Text = "x F8 - Instalacija certifikata    ESC - Izlaz"
        Me.lbl_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Instalacija
        '
        Me.UltraButton_Instalacija.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Me.UltraButton_Instalacija.Appearance = Appearance1
        Me.UltraButton_Instalacija.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Instalacija.Location = New System.Drawing.Point(8, 388)
        Me.UltraButton_Instalacija.Name = "UltraButton_Instalacija"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Instalacija.PressedAppearance = Appearance2
        Me.UltraButton_Instalacija.ShowOutline = False
        Me.UltraButton_Instalacija.Size = New System.Drawing.Size(347, 72)
        Me.UltraButton_Instalacija.TabIndex = 100
        Me.UltraButton_Instalacija.Text = "x Instalacija"
        Me.UltraButton_Instalacija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Me.UltraButton_Cancel.Appearance = Appearance3
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(365, 388)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance4
        Me.UltraButton_Cancel.ShowOutline = False
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(347, 72)
        Me.UltraButton_Cancel.TabIndex = 101
        Me.UltraButton_Cancel.Text = "x Izlaz"
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Service_Pod_Fiskal_CETRIFIKAT_POSLUZITELJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(720, 506)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_Instalacija)
        Me.Controls.Add(Me.lbl_F_options)
        Me.Controls.Add(Me.lbl_Datoteka)
        Me.Controls.Add(Me.lbl_stat_8)
        Me.Controls.Add(Me.lbl_Otisak)
        Me.Controls.Add(Me.lbl_stat_7)
        Me.Controls.Add(Me.lbl_Subjekt)
        Me.Controls.Add(Me.lbl_stat_6)
        Me.Controls.Add(Me.lbl_Serijski_broj)
        Me.Controls.Add(Me.lbl_stat_5)
        Me.Controls.Add(Me.lbl_Datum_isteka)
        Me.Controls.Add(Me.lbl_stat_4)
        Me.Controls.Add(Me.lbl_Datum_izdavanja)
        Me.Controls.Add(Me.lbl_stat_3)
        Me.Controls.Add(Me.lbl_Izdavatelj)
        Me.Controls.Add(Me.lbl_stat_2)
        Me.Controls.Add(Me.lbl_status)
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
        Me.Name = "frm_Service_Pod_Fiskal_CETRIFIKAT_POSLUZITELJ"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_Pod_Fiskal_CETRIFIKAT_POSLUZITELJ"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_status As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Izdavatelj As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Datum_izdavanja As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Datum_isteka As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Serijski_broj As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Subjekt As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Otisak As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_Datoteka As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Instalacija As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
End Class
