<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Pod_Dod_PRILAGODENE_OPCIJE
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
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Service_Pod_Dod_PRILAGODENE_OPCIJE))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraButton_Opcija_2 = New Infragistics.Win.Misc.UltraButton()
        Me.lab_stat_opcija_2 = New System.Windows.Forms.Label()
        Me.lab_opcija_2 = New System.Windows.Forms.Label()
        Me.lab_stat_opcija_1 = New System.Windows.Forms.Label()
        Me.lab_opcija_1 = New System.Windows.Forms.Label()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.UltraButton_Opcija_1 = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options_2 = New System.Windows.Forms.Label()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lab_stat_opcija_1_desc = New System.Windows.Forms.Label()
        Me.lab_stat_opcija_2_desc = New System.Windows.Forms.Label()
        Me.UltraButton_Opcija_3 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Opcija_4 = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options_1 = New System.Windows.Forms.Label()
        Me.lab_stat_opcija_3 = New System.Windows.Forms.Label()
        Me.lab_opcija_3 = New System.Windows.Forms.Label()
        Me.lab_stat_opcija_4 = New System.Windows.Forms.Label()
        Me.lab_opcija_4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'UltraButton_Opcija_2
        '
        Me.UltraButton_Opcija_2.AcceptsFocus = False
        Me.UltraButton_Opcija_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Opcija_2.Appearance = Appearance1
        Me.UltraButton_Opcija_2.Location = New System.Drawing.Point(112, 375)
        Me.UltraButton_Opcija_2.Name = "UltraButton_Opcija_2"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Opcija_2.PressedAppearance = Appearance2
        Me.UltraButton_Opcija_2.Size = New System.Drawing.Size(100, 72)
        Me.UltraButton_Opcija_2.TabIndex = 10
        Me.UltraButton_Opcija_2.Text = "x Opcija 2"
        Me.UltraButton_Opcija_2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_stat_opcija_2
        '
        Me.lab_stat_opcija_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_stat_opcija_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lab_stat_opcija_2.Location = New System.Drawing.Point(37, 191)
        Me.lab_stat_opcija_2.Name = "lab_stat_opcija_2"
        Me.lab_stat_opcija_2.Size = New System.Drawing.Size(98, 25)
        Me.lab_stat_opcija_2.TabIndex = 5
        Me.lab_stat_opcija_2.Text = "Opcija 2:"
        '
        'lab_opcija_2
        '
        Me.lab_opcija_2.AutoEllipsis = True
        Me.lab_opcija_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_opcija_2.ForeColor = System.Drawing.Color.White
        Me.lab_opcija_2.Location = New System.Drawing.Point(136, 191)
        Me.lab_opcija_2.Name = "lab_opcija_2"
        Me.lab_opcija_2.Size = New System.Drawing.Size(384, 25)
        Me.lab_opcija_2.TabIndex = 6
        Me.lab_opcija_2.Text = "X OTVARANJE LADICE"
        '
        'lab_stat_opcija_1
        '
        Me.lab_stat_opcija_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_stat_opcija_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lab_stat_opcija_1.Location = New System.Drawing.Point(37, 134)
        Me.lab_stat_opcija_1.Name = "lab_stat_opcija_1"
        Me.lab_stat_opcija_1.Size = New System.Drawing.Size(98, 25)
        Me.lab_stat_opcija_1.TabIndex = 2
        Me.lab_stat_opcija_1.Text = "Opcija 1:"
        '
        'lab_opcija_1
        '
        Me.lab_opcija_1.AutoEllipsis = True
        Me.lab_opcija_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_opcija_1.ForeColor = System.Drawing.Color.White
        Me.lab_opcija_1.Location = New System.Drawing.Point(136, 134)
        Me.lab_opcija_1.Name = "lab_opcija_1"
        Me.lab_opcija_1.Size = New System.Drawing.Size(384, 25)
        Me.lab_opcija_1.TabIndex = 3
        Me.lab_opcija_1.Text = "X ISPIS UKUPNE NARUDZBE"
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_description.Location = New System.Drawing.Point(6, 51)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(514, 79)
        Me.lbl_description.TabIndex = 1
        Me.lbl_description.Text = "x Blue POS nudi mogucnost definiranja predefiniranih akcija djelatnika. U Touch s" & _
    "creen verziji to su dva dodatna botuna, dok u PC verziji su to F opcije na glavn" & _
    "om ekranu."
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(4, 5)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(516, 45)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x PRILAGODENE OPCIJE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Opcija_1
        '
        Me.UltraButton_Opcija_1.AcceptsFocus = False
        Me.UltraButton_Opcija_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Opcija_1.Appearance = Appearance7
        Me.UltraButton_Opcija_1.Location = New System.Drawing.Point(8, 375)
        Me.UltraButton_Opcija_1.Name = "UltraButton_Opcija_1"
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Opcija_1.PressedAppearance = Appearance5
        Me.UltraButton_Opcija_1.Size = New System.Drawing.Size(100, 72)
        Me.UltraButton_Opcija_1.TabIndex = 9
        Me.UltraButton_Opcija_1.Text = "x Opcija 1"
        Me.UltraButton_Opcija_1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 430)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(532, 26)
        Me.lab_F_options_2.TabIndex = 8
        Me.lab_F_options_2.Text = "x F1 - Opcija 1    F2 - Opcija 2    ESC - Izlaz"
        Me.lab_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance6
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(424, 375)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance3
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(100, 72)
        Me.UltraButton_Cancel.TabIndex = 11
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_stat_opcija_1_desc
        '
        Me.lab_stat_opcija_1_desc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_stat_opcija_1_desc.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lab_stat_opcija_1_desc.Location = New System.Drawing.Point(37, 160)
        Me.lab_stat_opcija_1_desc.Name = "lab_stat_opcija_1_desc"
        Me.lab_stat_opcija_1_desc.Size = New System.Drawing.Size(483, 30)
        Me.lab_stat_opcija_1_desc.TabIndex = 4
        Me.lab_stat_opcija_1_desc.Text = "x U Touch verziji je glavni botun dok je u PC verziji opcija F6."
        Me.lab_stat_opcija_1_desc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_stat_opcija_2_desc
        '
        Me.lab_stat_opcija_2_desc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_stat_opcija_2_desc.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lab_stat_opcija_2_desc.Location = New System.Drawing.Point(37, 217)
        Me.lab_stat_opcija_2_desc.Name = "lab_stat_opcija_2_desc"
        Me.lab_stat_opcija_2_desc.Size = New System.Drawing.Size(483, 30)
        Me.lab_stat_opcija_2_desc.TabIndex = 7
        Me.lab_stat_opcija_2_desc.Text = "x U Touch verziji je glavni botun dok je u PC verziji opcija F7."
        Me.lab_stat_opcija_2_desc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Opcija_3
        '
        Me.UltraButton_Opcija_3.AcceptsFocus = False
        Me.UltraButton_Opcija_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Opcija_3.Appearance = Appearance8
        Me.UltraButton_Opcija_3.Location = New System.Drawing.Point(216, 375)
        Me.UltraButton_Opcija_3.Name = "UltraButton_Opcija_3"
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Opcija_3.PressedAppearance = Appearance9
        Me.UltraButton_Opcija_3.Size = New System.Drawing.Size(100, 72)
        Me.UltraButton_Opcija_3.TabIndex = 12
        Me.UltraButton_Opcija_3.Text = "x Opcija 3"
        Me.UltraButton_Opcija_3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Opcija_4
        '
        Me.UltraButton_Opcija_4.AcceptsFocus = False
        Me.UltraButton_Opcija_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Opcija_4.Appearance = Appearance10
        Me.UltraButton_Opcija_4.Location = New System.Drawing.Point(320, 375)
        Me.UltraButton_Opcija_4.Name = "UltraButton_Opcija_4"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Opcija_4.PressedAppearance = Appearance4
        Me.UltraButton_Opcija_4.Size = New System.Drawing.Size(100, 72)
        Me.UltraButton_Opcija_4.TabIndex = 13
        Me.UltraButton_Opcija_4.Text = "x Opcija 4"
        Me.UltraButton_Opcija_4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 404)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(532, 26)
        Me.lab_F_options_1.TabIndex = 14
        Me.lab_F_options_1.Text = "x F1 - Opcija 1    F2 - Opcija 2    ESC - Izlaz"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_stat_opcija_3
        '
        Me.lab_stat_opcija_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_stat_opcija_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lab_stat_opcija_3.Location = New System.Drawing.Point(37, 248)
        Me.lab_stat_opcija_3.Name = "lab_stat_opcija_3"
        Me.lab_stat_opcija_3.Size = New System.Drawing.Size(98, 25)
        Me.lab_stat_opcija_3.TabIndex = 15
        Me.lab_stat_opcija_3.Text = "Opcija 3:"
        '
        'lab_opcija_3
        '
        Me.lab_opcija_3.AutoEllipsis = True
        Me.lab_opcija_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_opcija_3.ForeColor = System.Drawing.Color.White
        Me.lab_opcija_3.Location = New System.Drawing.Point(136, 248)
        Me.lab_opcija_3.Name = "lab_opcija_3"
        Me.lab_opcija_3.Size = New System.Drawing.Size(384, 25)
        Me.lab_opcija_3.TabIndex = 16
        Me.lab_opcija_3.Text = "X OTVARANJE LADICE"
        '
        'lab_stat_opcija_4
        '
        Me.lab_stat_opcija_4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_stat_opcija_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lab_stat_opcija_4.Location = New System.Drawing.Point(37, 305)
        Me.lab_stat_opcija_4.Name = "lab_stat_opcija_4"
        Me.lab_stat_opcija_4.Size = New System.Drawing.Size(98, 25)
        Me.lab_stat_opcija_4.TabIndex = 18
        Me.lab_stat_opcija_4.Text = "Opcija 4:"
        '
        'lab_opcija_4
        '
        Me.lab_opcija_4.AutoEllipsis = True
        Me.lab_opcija_4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_opcija_4.ForeColor = System.Drawing.Color.White
        Me.lab_opcija_4.Location = New System.Drawing.Point(136, 305)
        Me.lab_opcija_4.Name = "lab_opcija_4"
        Me.lab_opcija_4.Size = New System.Drawing.Size(384, 25)
        Me.lab_opcija_4.TabIndex = 19
        Me.lab_opcija_4.Text = "X OTVARANJE LADICE"
        '
        'frm_Service_Pod_Dod_PRILAGODENE_OPCIJE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(532, 455)
        Me.Controls.Add(Me.lab_stat_opcija_4)
        Me.Controls.Add(Me.lab_opcija_4)
        Me.Controls.Add(Me.lab_stat_opcija_3)
        Me.Controls.Add(Me.lab_opcija_3)
        Me.Controls.Add(Me.UltraButton_Opcija_4)
        Me.Controls.Add(Me.UltraButton_Opcija_3)
        Me.Controls.Add(Me.lab_stat_opcija_2_desc)
        Me.Controls.Add(Me.lab_stat_opcija_1_desc)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_Opcija_2)
        Me.Controls.Add(Me.lab_stat_opcija_2)
        Me.Controls.Add(Me.lab_opcija_2)
        Me.Controls.Add(Me.lab_stat_opcija_1)
        Me.Controls.Add(Me.lab_opcija_1)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.UltraButton_Opcija_1)
        Me.Controls.Add(Me.lab_F_options_1)
        Me.Controls.Add(Me.lab_F_options_2)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Service_Pod_Dod_PRILAGODENE_OPCIJE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_Pod_Dod_PRILAGODENE_OPCIJE"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraButton_Opcija_2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_stat_opcija_2 As System.Windows.Forms.Label
    Friend WithEvents lab_opcija_2 As System.Windows.Forms.Label
    Friend WithEvents lab_stat_opcija_1 As System.Windows.Forms.Label
    Friend WithEvents lab_opcija_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Opcija_1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_stat_opcija_1_desc As System.Windows.Forms.Label
    Friend WithEvents lab_stat_opcija_2_desc As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Opcija_3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Opcija_4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lab_stat_opcija_3 As System.Windows.Forms.Label
    Friend WithEvents lab_opcija_3 As System.Windows.Forms.Label
    Friend WithEvents lab_stat_opcija_4 As System.Windows.Forms.Label
    Friend WithEvents lab_opcija_4 As System.Windows.Forms.Label
End Class
