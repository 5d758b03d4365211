<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Djelatnik_OSTATAK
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
        Me.lbl_stat1 = New System.Windows.Forms.Label()
        Me.lbl_stat2 = New System.Windows.Forms.Label()
        Me.lbl_iznos_racuna = New System.Windows.Forms.Label()
        Me.lbl_stat3 = New System.Windows.Forms.Label()
        Me.txt_primljeno = New System.Windows.Forms.TextBox()
        Me.lbl_stat4 = New System.Windows.Forms.Label()
        Me.lbl_ostatak = New System.Windows.Forms.Label()
        Me.lab_F_options = New System.Windows.Forms.Label()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lbl_stat1
        '
        Me.lbl_stat1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1.Location = New System.Drawing.Point(4, 5)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.Size = New System.Drawing.Size(500, 29)
        Me.lbl_stat1.TabIndex = 0
        Me.lbl_stat1.Text = "OSTATAK ZA VRAĆANJE"
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat2
        '
        Me.lbl_stat2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2.Location = New System.Drawing.Point(14, 50)
        Me.lbl_stat2.Name = "lbl_stat2"
        Me.lbl_stat2.Size = New System.Drawing.Size(187, 41)
        Me.lbl_stat2.TabIndex = 1
        Me.lbl_stat2.Text = "Iznos računa:"
        Me.lbl_stat2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_iznos_racuna
        '
        Me.lbl_iznos_racuna.AutoEllipsis = True
        Me.lbl_iznos_racuna.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_iznos_racuna.Location = New System.Drawing.Point(202, 50)
        Me.lbl_iznos_racuna.Name = "lbl_iznos_racuna"
        Me.lbl_iznos_racuna.Size = New System.Drawing.Size(302, 41)
        Me.lbl_iznos_racuna.TabIndex = 2
        Me.lbl_iznos_racuna.Text = "0,00"
        Me.lbl_iznos_racuna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat3
        '
        Me.lbl_stat3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat3.Location = New System.Drawing.Point(14, 100)
        Me.lbl_stat3.Name = "lbl_stat3"
        Me.lbl_stat3.Size = New System.Drawing.Size(187, 41)
        Me.lbl_stat3.TabIndex = 3
        Me.lbl_stat3.Text = "Primljeno:"
        Me.lbl_stat3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_primljeno
        '
        Me.txt_primljeno.BackColor = System.Drawing.Color.Black
        Me.txt_primljeno.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_primljeno.ForeColor = System.Drawing.Color.White
        Me.txt_primljeno.Location = New System.Drawing.Point(202, 100)
        Me.txt_primljeno.MaxLength = 12
        Me.txt_primljeno.Name = "txt_primljeno"
        Me.txt_primljeno.Size = New System.Drawing.Size(302, 40)
        Me.txt_primljeno.TabIndex = 4
        Me.txt_primljeno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_stat4
        '
        Me.lbl_stat4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat4.Location = New System.Drawing.Point(14, 160)
        Me.lbl_stat4.Name = "lbl_stat4"
        Me.lbl_stat4.Size = New System.Drawing.Size(187, 41)
        Me.lbl_stat4.TabIndex = 5
        Me.lbl_stat4.Text = "Za vratiti:"
        Me.lbl_stat4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ostatak
        '
        Me.lbl_ostatak.AutoEllipsis = True
        Me.lbl_ostatak.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_ostatak.ForeColor = System.Drawing.Color.LimeGreen
        Me.lbl_ostatak.Location = New System.Drawing.Point(202, 155)
        Me.lbl_ostatak.Name = "lbl_ostatak"
        Me.lbl_ostatak.Size = New System.Drawing.Size(302, 52)
        Me.lbl_ostatak.TabIndex = 6
        Me.lbl_ostatak.Text = ""
        Me.lbl_ostatak.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_F_options
        '
        Me.lab_F_options.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options.Location = New System.Drawing.Point(0, 304)
        Me.lab_F_options.Name = "lab_F_options"
        Me.lab_F_options.Size = New System.Drawing.Size(511, 26)
        Me.lab_F_options.TabIndex = 9
        Me.lab_F_options.Text = "ENTER - Izračunaj    ESC - Izlaz"
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Keyboard
        '
        Me.UltraButton_Keyboard.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.UltraButton_Keyboard.Appearance = Appearance1
        Me.UltraButton_Keyboard.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(7, 222)
        Me.UltraButton_Keyboard.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance2
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(245, 72)
        Me.UltraButton_Keyboard.TabIndex = 7
        Me.UltraButton_Keyboard.Text = "PRIMLJENO"
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.UltraButton_OK.Appearance = Appearance3
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.Location = New System.Drawing.Point(258, 222)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance4
        Me.UltraButton_OK.Size = New System.Drawing.Size(245, 72)
        Me.UltraButton_OK.TabIndex = 8
        Me.UltraButton_OK.Text = "IZLAZ"
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Djelatnik_OSTATAK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(510, 330)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.lab_F_options)
        Me.Controls.Add(Me.lbl_ostatak)
        Me.Controls.Add(Me.lbl_stat4)
        Me.Controls.Add(Me.txt_primljeno)
        Me.Controls.Add(Me.lbl_stat3)
        Me.Controls.Add(Me.lbl_iznos_racuna)
        Me.Controls.Add(Me.lbl_stat2)
        Me.Controls.Add(Me.lbl_stat1)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Djelatnik_OSTATAK"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ostatak za vraćanje"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_stat1 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat2 As System.Windows.Forms.Label
    Friend WithEvents lbl_iznos_racuna As System.Windows.Forms.Label
    Friend WithEvents lbl_stat3 As System.Windows.Forms.Label
    Friend WithEvents txt_primljeno As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ostatak As System.Windows.Forms.Label
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
End Class
