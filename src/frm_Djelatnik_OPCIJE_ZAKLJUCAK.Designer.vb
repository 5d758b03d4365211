<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Djelatnik_OPCIJE_ZAKLJUCAK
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
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Djelatnik_OPCIJE_ZAKLJUCAK))
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_ZAKLJUCAK_PARAGON = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_EXIT = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_ZAKLJUCAK_PONUDA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_ZAKLJUCAK_GOTOVINA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_ZAKLJUCAK_KARTICA = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'btn_Option_ZAKLJUCAK_VRSTE_PLACANJA
        '
        Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.AcceptsFocus = False
        Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.AccessibleDescription = ""
        Appearance111.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance111.Image = CType(resources.GetObject("Appearance111.Image"), Object)
        Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.Appearance = Appearance111
        Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.Location = New System.Drawing.Point(10, 10)
        Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.Name = "btn_Option_ZAKLJUCAK_VRSTE_PLACANJA"
        Appearance112.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.PressedAppearance = Appearance112
        Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.TabIndex = 0
        Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.Text = "X Zakljucak vrste placanja"
        Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_ZAKLJUCAK_PARAGON
        '
        Me.btn_Option_ZAKLJUCAK_PARAGON.AcceptsFocus = False
        Me.btn_Option_ZAKLJUCAK_PARAGON.AccessibleDescription = ""
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Me.btn_Option_ZAKLJUCAK_PARAGON.Appearance = Appearance1
        Me.btn_Option_ZAKLJUCAK_PARAGON.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_ZAKLJUCAK_PARAGON.Location = New System.Drawing.Point(10, 90)
        Me.btn_Option_ZAKLJUCAK_PARAGON.Name = "btn_Option_ZAKLJUCAK_PARAGON"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_ZAKLJUCAK_PARAGON.PressedAppearance = Appearance2
        Me.btn_Option_ZAKLJUCAK_PARAGON.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_ZAKLJUCAK_PARAGON.TabIndex = 1
        Me.btn_Option_ZAKLJUCAK_PARAGON.Text = "X Zaključak paragon računa"
        Me.btn_Option_ZAKLJUCAK_PARAGON.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_EXIT
        '
        Me.btn_Option_EXIT.AcceptsFocus = False
        Appearance3.BackColor = System.Drawing.Color.SteelBlue
        Appearance3.BackColor2 = System.Drawing.Color.Black
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_Option_EXIT.Appearance = Appearance3
        Me.btn_Option_EXIT.BackColorInternal = System.Drawing.Color.Gray
        Me.btn_Option_EXIT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Option_EXIT.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_EXIT.Location = New System.Drawing.Point(10, 490)
        Me.btn_Option_EXIT.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_Option_EXIT.Name = "btn_Option_EXIT"
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Option_EXIT.PressedAppearance = Appearance11
        Me.btn_Option_EXIT.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_EXIT.TabIndex = 6
        Me.btn_Option_EXIT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_ZAKLJUCAK_PONUDA
        '
        Me.btn_Option_ZAKLJUCAK_PONUDA.AcceptsFocus = False
        Me.btn_Option_ZAKLJUCAK_PONUDA.AccessibleDescription = ""
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Me.btn_Option_ZAKLJUCAK_PONUDA.Appearance = Appearance9
        Me.btn_Option_ZAKLJUCAK_PONUDA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_ZAKLJUCAK_PONUDA.Location = New System.Drawing.Point(10, 410)
        Me.btn_Option_ZAKLJUCAK_PONUDA.Name = "btn_Option_ZAKLJUCAK_PONUDA"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_ZAKLJUCAK_PONUDA.PressedAppearance = Appearance10
        Me.btn_Option_ZAKLJUCAK_PONUDA.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_ZAKLJUCAK_PONUDA.TabIndex = 5
        Me.btn_Option_ZAKLJUCAK_PONUDA.Text = "X Zaključak ponude"
        Me.btn_Option_ZAKLJUCAK_PONUDA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA
        '
        Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.AcceptsFocus = False
        Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.AccessibleDescription = ""
        Appearance113.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance113.Image = CType(resources.GetObject("Appearance113.Image"), Object)
        Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.Appearance = Appearance113
        Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.Location = New System.Drawing.Point(10, 170)
        Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.Name = "btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA"
        Appearance114.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.PressedAppearance = Appearance114
        Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.TabIndex = 2
        Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.Text = "X Zaključak sa više vrsta plaćanja"
        Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_ZAKLJUCAK_GOTOVINA
        '
        Me.btn_Option_ZAKLJUCAK_GOTOVINA.AcceptsFocus = False
        Me.btn_Option_ZAKLJUCAK_GOTOVINA.AccessibleDescription = ""
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Me.btn_Option_ZAKLJUCAK_GOTOVINA.Appearance = Appearance7
        Me.btn_Option_ZAKLJUCAK_GOTOVINA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_ZAKLJUCAK_GOTOVINA.Location = New System.Drawing.Point(10, 250)
        Me.btn_Option_ZAKLJUCAK_GOTOVINA.Name = "btn_Option_ZAKLJUCAK_GOTOVINA"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_ZAKLJUCAK_GOTOVINA.PressedAppearance = Appearance8
        Me.btn_Option_ZAKLJUCAK_GOTOVINA.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_ZAKLJUCAK_GOTOVINA.TabIndex = 3
        Me.btn_Option_ZAKLJUCAK_GOTOVINA.Text = "X Zaključak racuna GOTOVINA"
        Me.btn_Option_ZAKLJUCAK_GOTOVINA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_ZAKLJUCAK_KARTICA
        '
        Me.btn_Option_ZAKLJUCAK_KARTICA.AcceptsFocus = False
        Me.btn_Option_ZAKLJUCAK_KARTICA.AccessibleDescription = ""
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Me.btn_Option_ZAKLJUCAK_KARTICA.Appearance = Appearance5
        Me.btn_Option_ZAKLJUCAK_KARTICA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_ZAKLJUCAK_KARTICA.Location = New System.Drawing.Point(10, 330)
        Me.btn_Option_ZAKLJUCAK_KARTICA.Name = "btn_Option_ZAKLJUCAK_KARTICA"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_ZAKLJUCAK_KARTICA.PressedAppearance = Appearance6
        Me.btn_Option_ZAKLJUCAK_KARTICA.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_ZAKLJUCAK_KARTICA.TabIndex = 4
        Me.btn_Option_ZAKLJUCAK_KARTICA.Text = "X Zaključak racuna KARTICA"
        Me.btn_Option_ZAKLJUCAK_KARTICA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Djelatnik_OPCIJE_ZAKLJUCAK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(376, 575)
        Me.Controls.Add(Me.btn_Option_ZAKLJUCAK_KARTICA)
        Me.Controls.Add(Me.btn_Option_ZAKLJUCAK_GOTOVINA)
        Me.Controls.Add(Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA)
        Me.Controls.Add(Me.btn_Option_EXIT)
        Me.Controls.Add(Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA)
        Me.Controls.Add(Me.btn_Option_ZAKLJUCAK_PARAGON)
        Me.Controls.Add(Me.btn_Option_ZAKLJUCAK_PONUDA)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Djelatnik_OPCIJE_ZAKLJUCAK"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Djelatnik_OPCIJE_ZAKLJUCAK"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Option_ZAKLJUCAK_VRSTE_PLACANJA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_ZAKLJUCAK_PARAGON As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_EXIT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_ZAKLJUCAK_PONUDA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_ZAKLJUCAK_GOTOVINA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_ZAKLJUCAK_KARTICA As Infragistics.Win.Misc.UltraButton
End Class
